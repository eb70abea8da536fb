''' <summary>
''' Lists rows from view_uyehesap in dgv_tbl_uye, starting with the current year and month, and
''' narrows them by name prefix, payment date, paid or unpaid status, year and month. Each handler
''' rebuilds its query in the shared sql field and rebinds the grid. Each change handler applies
''' only its own filter and drops the others, while btnara_Click combines all of them. Deleting
''' removes the selected record from hrk_uyehesap and reloads the current month, and the kursucret
''' column is shown as Turkish currency.
''' </summary>
Public Class frmlstuyehesapliste
    Dim opr1 As New operator1
    Dim ddl_deg As Integer
    Dim dr As DataRow, dr2 As DataRow
    ''' <summary>
    ''' vtb supplies the connection through bag and the oku_tabloya reader that most reloads use.
    ''' </summary>
    Dim vtb As New veritabani
    Dim dt, dt2 As DataTable
    ''' <summary>
    ''' Every handler overwrites sql before using it, so no query text carries over from one handler
    ''' to the next.
    ''' </summary>
    Dim sql As String
    ''' <summary>
    ''' joker goes after the typed text so LIKE matches names that begin with it, for example Ali
    ''' becomes 'Ali%'.
    ''' </summary>
    Dim joker As Char = "%"c
    Dim filtre As String = ""
    Private Sub frmlstuyehesapliste_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first load shows only the current month, newest id first; in March 2025 the filter
        ' reads year(odemetarih)=2025 and month(odemetarih)=3.
        sql = " select uyehesap_id,uye_id,ad,soyad,telefon,odemetarih,kursucret,odemedurum from view_uyehesap " _
              & " where year(odemetarih)=" & Now.Year.ToString & " and month(odemetarih)=" & Now.Month.ToString _
             & " order by uyehesap_id desc"

        dt = vtb.oku_tabloya(sql)
        dgv_tbl_uye.DataSource = dt
        Dim aylarDizisi As String() = {
           "Ocak", "Şubat", "Mart", "Nisan", "Mayıs", "Haziran",
           "Temmuz", "Ağustos", "Eylül", "Ekim", "Kasım", "Aralık"
       }
        ' The text is set before any items exist, so cmbay shows the month number such as 3 rather
        ' than a name, and SelectedIndex stays -1 until the user picks from the list.
        cmbyil.SelectedText = Now.Year.ToString
        cmbay.SelectedText = Now.Month.ToString
        cmbay.Items.AddRange(aylarDizisi)
        cmbyil.Items.AddRange({"2024", "2025", "2026", "2027"})

    End Sub

    Private Sub btnara_Click(sender As Object, e As EventArgs) Handles btnara.Click
        Try
            lbluyari.Text = ""
            sql = ""
            Dim ay As Integer
            ' Item index 0 is the first month, so the index plus one gives the month number; with
            ' nothing picked from the list, the current month is used.
            If cmbay.SelectedIndex = -1 Then
                ay = Now.Month
            Else
                ay = cmbay.SelectedIndex + 1
            End If
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = vtb.bag
            ' Each clause starts with And and is appended after where 1=1, so any subset of
            ' filters can be combined. Doubling single quotes keeps a name such as O'Neil inside
            ' the literal.
            If txt_nva_soyad.Text <> "" Then
                sql = sql & " And (ad + ' ' + Soyad) like '" & txt_nva_soyad.Text.Replace("'", "''") & joker & "'"
            End If
            ' "  .  ." is the text of an empty masked date box. With only the first date set, the
            ' query matches that exact day. With only the second set, it matches everything up to
            ' that day. With both set, it matches the inclusive range.
            If msk_dat_odemetarih1.Text <> "  .  ." And msk_dat_odemetarih2.Text = "  .  ." Then
                sql = sql & " and odemetarih='" & msk_dat_odemetarih1.Text & "' "
            End If
            If msk_dat_odemetarih1.Text = "  .  ." And msk_dat_odemetarih2.Text <> "  .  ." Then
                sql = sql & " and odemetarih  between '01.01.1900' and  '" & msk_dat_odemetarih2.Text & "' "
            End If
            If msk_dat_odemetarih1.Text <> "  .  ." And msk_dat_odemetarih2.Text <> "  .  ." Then
                sql = sql & " and odemetarih>='" & msk_dat_odemetarih1.Text & "' and odemetarih<='" & msk_dat_odemetarih2.Text & "'"
            End If
            ' When both boxes or neither box is checked, no status clause is added.
            If chkodendi.Checked = True And chkodemedi.Checked = False Then
                sql = sql & " and odemedurum = 1"
            ElseIf chkodendi.Checked = False And chkodemedi.Checked = True Then
                sql = sql & " and  odemedurum = 0"
            End If
            ' The year box is editable. Non-numeric text makes CInt throw, and a date the server
            ' can't read fails the query; either message shows in lbluyari.
            If cmbyil.Text <> "" Then
                sql = sql & " And year(odemetarih)=" & CInt(cmbyil.Text)
            End If
            ' The month clause is added whenever cmbay has text, so text that was typed or set
            ' without a list pick falls back to the current month through ay.
            If cmbay.Text <> "" Then
                sql = sql & " And month(odemetarih)=" & ay
            End If


            Dim sqlt As String = "set dateformat dmy select uyehesap_id,uye_id,ad,soyad,telefon,odemetarih,kursucret,odemedurum from view_uyehesap where 1=1  " & sql & " order by uyehesap_id desc"

            dt = vtb.oku_tabloya(sqlt)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception
            ' Conversion and query errors both end here and are shown to the user instead of being
            ' thrown.
            lbluyari.Text = ex.Message
        End Try

    End Sub


    ''' <summary>
    ''' Only the status filter is applied, and every other filter is ignored. Errors are swallowed,
    ''' so the grid keeps its previous rows.
    ''' </summary>
    Private Sub chkodendi_CheckedChanged(sender As Object, e As EventArgs) Handles chkodendi.CheckedChanged
        Try
            If chkodendi.Checked = True And chkodemedi.Checked = False Then
                filtre = "WHERE odemedurum = 1"
            ElseIf chkodendi.Checked = False And chkodemedi.Checked = True Then
                filtre = "WHERE odemedurum = 0"
            Else
                filtre = ""
            End If


            sql = " select uyehesap_id,uye_id,ad,soyad,telefon,odemetarih,kursucret,odemedurum from view_uyehesap " & filtre & " order by uyehesap_id desc"
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This uses the same rule as chkodendi_CheckedChanged, so the result depends only on the two
    ''' check states, whichever box changed.
    ''' </summary>
    Private Sub chkodemedi_CheckedChanged(sender As Object, e As EventArgs) Handles chkodemedi.CheckedChanged
        Try


            Dim filtre As String = ""
            If chkodendi.Checked = True And chkodemedi.Checked = False Then
                filtre = "WHERE odemedurum = 1"
            ElseIf chkodendi.Checked = False And chkodemedi.Checked = True Then
                filtre = "WHERE odemedurum = 0"
            Else
                filtre = ""
            End If


            sql = "select uyehesap_id,uye_id,ad,soyad,telefon,odemetarih,kursucret,odemedurum from view_uyehesap " & filtre & " order by uyehesap_id desc"
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each keystroke runs a new query on the prefix of ad plus a space plus Soyad, ignoring date,
    ''' status, year and month.
    ''' </summary>
    Private Sub txt_nva_soyad_TextChanged(sender As Object, e As EventArgs) Handles txt_nva_soyad.TextChanged
        Try
            sql = "select uyehesap_id,uye_id,ad,soyad,telefon,odemetarih,kursucret,odemedurum from view_uyehesap where(ad + ' ' + Soyad) like '" & txt_nva_soyad.Text.Replace("'", "''") & joker & "'  order by uyehesap_id desc"
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnkasatarihsec_Click(sender As Object, e As EventArgs) Handles btnkasatarihsec.Click
        ' The text odemetarihi1 is placed in secim before the dialog opens modally; the end-date
        ' button uses odemetarihi2 instead.
        frmtarihsaat.secim.Text = "odemetarihi1"
        frmtarihsaat.ShowDialog()
    End Sub

    Private Sub btnsontarihsec_Click(sender As Object, e As EventArgs) Handles btnsontarihsec.Click
        frmtarihsaat.secim.Text = "odemetarihi2"
        frmtarihsaat.ShowDialog()
    End Sub

    ''' <summary>
    ''' Setting these values raises the controls' change events when a value actually differs, so
    ''' their handlers may reload the grid several times.
    ''' </summary>
    Private Sub btntemizle_Click(sender As Object, e As EventArgs) Handles btntemizle.Click
        txt_nva_soyad.Text = ""
        msk_dat_odemetarih1.Text = "  . ."
        msk_dat_odemetarih2.Text = "  . ."
        chkodendi.Checked = False
        chkodemedi.Checked = False
        cmbyil.Text = ""
        cmbay.Text = ""

    End Sub

    Private Sub cmbay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbay.SelectedIndexChanged
        ' A query runs only when a month item is selected and cmbyil holds an integer; otherwise
        ' the grid stays as it is. For example, the third item with year 2025 sends @Ay=3 and
        ' @Yil=2025.
        Dim selectedMonth As Integer = cmbay.SelectedIndex + 1
        Dim selectedYear As Integer
        If cmbay.SelectedIndex = -1 OrElse Not Integer.TryParse(cmbyil.Text, selectedYear) Then Exit Sub

        Dim query As String = "select uyehesap_id,uye_id,ad,soyad,telefon,odemetarih,kursucret,odemedurum from view_uyehesap
         WHERE MONTH(OdemeTarih) = @Ay AND YEAR(OdemeTarih) = @Yil order by uyehesap_id desc"

        Dim command As New SqlClient.SqlCommand(query, vtb.bag)
        command.Parameters.AddWithValue("@Ay", selectedMonth)
        command.Parameters.AddWithValue("@Yil", selectedYear)

        Dim adapter As New SqlClient.SqlDataAdapter(command)
        Dim table As New DataTable
        ' Fill opens the connection if it is closed and closes it again afterward.
        adapter.Fill(table)

        dgv_tbl_uye.DataSource = table
    End Sub

    Private Sub dgv_tbl_uye_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgv_tbl_uye.CellFormatting
        ' A numeric kursucret such as 1234.5 is shown as 1.234,50 ₺ under tr-TR grouping. Nothing,
        ' DBNull and non-numeric values keep the default formatting.
        If dgv_tbl_uye.Columns(e.ColumnIndex).Name = "kursucret" Then
            If e.Value IsNot Nothing AndAlso IsNumeric(e.Value) Then
                Dim value As Decimal = Convert.ToDecimal(e.Value)
                e.Value = value.ToString("N2", Globalization.CultureInfo.GetCultureInfo("tr-TR")) & " ₺"
                e.FormattingApplied = True
            End If
        End If

    End Sub

    Private Sub btnsil_Click(sender As Object, e As EventArgs) Handles btnsil.Click
        Try
            ' When the grid has no current row, CurrentRow is Nothing, and the resulting exception
            ' is shown in lbluyari.
            Dim id As Integer = dgv_tbl_uye.CurrentRow.Cells("uyehesap_id").Value
            lbluyari.Text = ""


            Using cmd As New SqlClient.SqlCommand(), baglanti As SqlClient.SqlConnection = vtb.bag
                cmd.Connection = baglanti
                cmd.CommandText = "delete from hrk_uyehesap where uyehesap_id=@uyehesap_id"
                ' The typed Int parameter passes the id as a value instead of building it into the
                ' command text.
                cmd.Parameters.Add("@uyehesap_id", SqlDbType.Int).Value = dgv_tbl_uye.CurrentRow.Cells("uyehesap_id").Value
                ' ExecuteNonQuery needs an open connection. This handler opens its own connection,
                ' and Using closes it even when the delete fails.
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
                cmd.Connection.Close()
            End Using
            ' After a delete, the grid returns to the current month no matter which filters were
            ' active.
            sql = " select uyehesap_id,uye_id,ad,soyad,telefon,odemetarih,kursucret,odemedurum from view_uyehesap " _
                  & " where year(odemetarih)=" & Now.Year.ToString & " and month(odemetarih)=" & Now.Month.ToString _
                 & " order by uyehesap_id desc"

            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception

            lbluyari.Text = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' With both boxes empty, the clause is the no-op and 1=1, so every row is listed.
    ''' </summary>
    Private Sub msk_dat_odemetarih1_TextChanged(sender As Object, e As EventArgs) Handles msk_dat_odemetarih1.TextChanged
        Try
            sql = ""
            If msk_dat_odemetarih1.Text <> "  .  ." And msk_dat_odemetarih2.Text = "  .  ." Then
                sql = " and odemetarih='" & msk_dat_odemetarih1.Text & "' "
            End If
            If msk_dat_odemetarih1.Text = "  .  ." And msk_dat_odemetarih2.Text <> "  .  ." Then
                sql = " and odemetarih  between '01.01.1900' and  '" & msk_dat_odemetarih2.Text & "' "
            End If
            If msk_dat_odemetarih1.Text = "  .  ." And msk_dat_odemetarih2.Text = "  .  ." Then
                sql = " and 1=1 "
            End If
            If msk_dat_odemetarih1.Text <> "  .  ." And msk_dat_odemetarih2.Text <> "  .  ." Then
                sql = " and odemetarih>='" & msk_dat_odemetarih1.Text & "' and odemetarih<='" & msk_dat_odemetarih2.Text & "'"
            End If
            ' SET DATEFORMAT dmy makes SQL Server read the text dates day first, so 03.04.2025 is
            ' 3 April. btnara_Click sends the same kind of literals with the same prefix.
            sql = "set dateformat dmy select uyehesap_id,uye_id,ad,soyad,telefon,odemetarih,kursucret,odemedurum from view_uyehesap where 1=1 " & sql & " order by uyehesap_id desc"
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This builds the same date clause as msk_dat_odemetarih1_TextChanged, so editing either box
    ''' gives the same result.
    ''' </summary>
    Private Sub msk_dat_odemetarih2_TextChanged(sender As Object, e As EventArgs) Handles msk_dat_odemetarih2.TextChanged
        Try
            sql = ""
            If msk_dat_odemetarih1.Text <> "  .  ." And msk_dat_odemetarih2.Text = "  .  ." Then
                sql = " and odemetarih='" & msk_dat_odemetarih1.Text & "' "
            End If
            If msk_dat_odemetarih1.Text = "  .  ." And msk_dat_odemetarih2.Text <> "  .  ." Then
                sql = " and odemetarih  between '01.01.1900' and  '" & msk_dat_odemetarih2.Text & "' "
            End If
            If msk_dat_odemetarih1.Text = "  .  ." And msk_dat_odemetarih2.Text = "  .  ." Then
                sql = " and 1=1 "
            End If
            If msk_dat_odemetarih1.Text <> "  .  ." And msk_dat_odemetarih2.Text <> "  .  ." Then
                sql = " and odemetarih>='" & msk_dat_odemetarih1.Text & "' and odemetarih<='" & msk_dat_odemetarih2.Text & "'"
            End If
            sql = "set dateformat dmy select uyehesap_id,uye_id,ad,soyad,telefon,odemetarih,kursucret,odemedurum from view_uyehesap where 1=1 " & sql & " order by uyehesap_id desc"
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception

        End Try
    End Sub
End Class
