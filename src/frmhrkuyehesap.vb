' Lists members with this month's payment status and lets the user mark each one paid or unpaid.
' Both grid queries left-join each member to the hrk_uyehesap row whose odemetarih falls in the
' current year and month, so a member with no such row shows an empty checkbox. On load, every
' listed member missing a row for this month gets one with status 0. Ticking the paid checkbox
' first tries to update that row, then inserts one if none was updated.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Windows.Forms
Public Class frmhrkuyehesap
    Dim opr1 As New operator1
    Dim ddl_deg As Integer
    Dim dr, dr2 As DataRow
    Dim vtb As New veritabani
    ''' <summary>
    ''' Holds the latest query result that is bound to the grid; both load and search replace it.
    ''' </summary>
    Dim dt, dt2 As Data.DataTable
    Dim sql As String
    ''' <summary>
    ''' Filters by full name as a prefix match: typing "Al" keeps members whose name, a space and
    ''' surname start with "Al". Single quotes are doubled so they stay inside the literal.
    ''' </summary>
    Private Sub txtara_TextChanged(sender As Object, e As EventArgs) Handles txtara.TextChanged
        Try
            Dim joker As String = "%"
            sql = "set dateformat dmy select u.uye_id,ad,soyad,u.kursucret,h.odemedurum from tbl_uye u left join hrk_uyehesap h on h.uye_id=u.uye_id and year(h.odemetarih)=year(getdate()) and month(h.odemetarih)=month(getdate()) where(ad + ' ' + Soyad) like '" & txtara.Text.Replace("'", "''") & joker & "' "
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub
    Private Sub dgv_tbl_uye_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) _
        Handles dgv_tbl_uye.CellContentClick
        ' CellContentClick fires for every cell, including the header row at index -1, so only
        ' clicks on the paid checkbox in a member's row go on. A row begun in the blank entry row
        ' holds no member, so its uye_id is empty.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> dgv_tbl_uye.Columns("odemedurum").Index OrElse Convert.ToString(dgv_tbl_uye.Rows(e.RowIndex).Cells("uye_id").Value) = "" Then Exit Sub
        ' Pushes the checkbox's new state into the cell. Without it, Value below would still hold
        ' the state from before the click.
        dgv_tbl_uye.CommitEdit(DataGridViewDataErrorContexts.Commit)

        Dim uyeID As Integer = CInt(dgv_tbl_uye.Rows(e.RowIndex).Cells("uye_id").Value)
        Dim durum As Integer = If(CBool(dgv_tbl_uye.Rows(e.RowIndex).Cells("odemedurum").Value), 1, 0)
        Dim bugun As Date = Date.Today
        Dim yil As Integer = bugun.Year
        Dim ay As Integer = bugun.Month
        ' The fee shown in the grid is what gets stored if a new row has to be inserted.
        Dim kursucreti As Decimal = CDec(dgv_tbl_uye.Rows(e.RowIndex).Cells("kursucret").Value)

        Using baglanti As SqlConnection = vtb.bag()
            ' Eğer kayıt varsa güncelle
            Using guncelle As New SqlCommand("
                    UPDATE hrk_uyehesap
                    SET odemedurum=@durum
                    WHERE uye_id=@id AND YEAR(odemetarih)=@year AND MONTH(odemetarih)=@month
                ", baglanti)
                guncelle.Parameters.Add("@id", SqlDbType.Int).Value = uyeID
                guncelle.Parameters.Add("@year", SqlDbType.Int).Value = yil
                guncelle.Parameters.Add("@month", SqlDbType.Int).Value = ay
                guncelle.Parameters.Add("@durum", SqlDbType.Int).Value = durum

                baglanti.Open()
                ' The number of affected rows tells whether this month already has a record: 0
                ' means none matched the year and month filter.
                Dim satirEtkilenen As Integer = guncelle.ExecuteNonQuery() 'kayıt var mı baktığım değer hangi satır eşitlemesi yaptığına göre verir
                If satirEtkilenen = 0 Then

                    'Güncelleme yapılmadıysa (kayıt yoksa) INSERT
                    Using ekle As New SqlCommand("
                            INSERT INTO hrk_uyehesap(uye_id, odemetarih, kursucret, odemedurum)
                            VALUES(@id, @odemetarih, @kursucret, @durum)
                        ", baglanti)
                        ekle.Parameters.Add("@id", SqlDbType.Int).Value = uyeID
                        ' Today's date keeps the new row inside the same month filter that the
                        ' update and the grid queries use.
                        ekle.Parameters.Add("@odemetarih", SqlDbType.Date).Value = bugun
                        ekle.Parameters.Add("@kursucret", SqlDbType.Decimal).Value = kursucreti
                        ekle.Parameters.Add("@durum", SqlDbType.Int).Value = durum
                        ekle.ExecuteNonQuery()
                    End Using
                End If
            End Using
        End Using

    End Sub

    Private Sub btnfisliste_Click(sender As Object, e As EventArgs) Handles btnfisliste.Click
        ' Opens the list form and closes this one.
        frmlstuyehesapliste.Show()
        Me.Close()
    End Sub


    Private Sub frmhrkuyehesap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The paid checkbox shows this month's record, empty where there is none yet.
            sql = "SELECT u.uye_id, ad, soyad, u.kursucret, h.odemedurum FROM tbl_uye u LEFT JOIN hrk_uyehesap h ON h.uye_id = u.uye_id AND YEAR(h.odemetarih) = YEAR(GETDATE()) AND MONTH(h.odemetarih) = MONTH(GETDATE())"
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
            ' Example: a fee of 1500 displays as "1.500,00 ₺". Turkish separators are used, and
            ' pattern 3 puts a space and the symbol after the number.
            Dim trCulture As New CultureInfo("tr-TR")
            trCulture.NumberFormat.CurrencySymbol = "₺"
            trCulture.NumberFormat.CurrencyPositivePattern = 3 ' Rakam → Sembol

            'En son istenilen kolonu ayar yapmamızı sağlar
            With dgv_tbl_uye.Columns("Kursucret")
                ' Setting the column type to Decimal lets the C2 currency format apply to its
                ' values.
                .ValueType = GetType(Decimal)
                .DefaultCellStyle.Format = "C2"
                .DefaultCellStyle.FormatProvider = trCulture
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With


        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
        ' Ensures each listed member has a row for the current month. The grid was filled before
        ' these inserts, so members given a new row still show an empty checkbox until the data is
        ' reloaded.
        Dim bugun As Date = Date.Today
        Dim year As Integer = bugun.Year
        Dim month As Integer = bugun.Month
        For Each row As DataGridViewRow In dgv_tbl_uye.Rows
            ' The blank entry row at the bottom of the grid has no member, so it is skipped.
            If row.IsNewRow Then Continue For

            Dim uyeID As Integer = CInt(row.Cells("uye_id").Value)
            Dim kursUcreti As Decimal = CDec(row.Cells("kursucret").Value)

            ' Each member gets its own connection, opened just before its command runs.
            Using baglanti As SqlConnection = vtb.bag()
                ' The insert runs only when no row exists for this member in this month. Reopening
                ' the form in the same month therefore adds nothing, and existing paid flags are
                ' left alone.
                Using komut As New SqlCommand("
                        IF NOT EXISTS (
                            SELECT 1 FROM hrk_uyehesap
                            WHERE uye_id=@id AND YEAR(odemetarih)=@year AND MONTH(odemetarih)=@month
                        )
                        BEGIN
                            INSERT INTO hrk_uyehesap(uye_id, odemetarih, kursucret, odemedurum)
                            VALUES(@id, @odemetarih, @kursucret, 0)
                        END
                    ", baglanti)

                    komut.Parameters.Add("@id", SqlDbType.Int).Value = uyeID
                    komut.Parameters.Add("@year", SqlDbType.Int).Value = year
                    komut.Parameters.Add("@month", SqlDbType.Int).Value = month
                    komut.Parameters.Add("@odemetarih", SqlDbType.Date).Value = bugun
                    komut.Parameters.Add("@kursucret", SqlDbType.Decimal).Value = kursUcreti

                    baglanti.Open()
                    komut.ExecuteNonQuery()
                End Using
            End Using
        Next
    End Sub

End Class
