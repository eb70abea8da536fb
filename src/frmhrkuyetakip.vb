' Lists members alongside their attendance record for today and lets the user tick attendance in
' the grid. Loading and searching both read through vtb.oku_tabloya into the shared sql and dt
' fields and bind the result to dgv_tbl_uye. Ticking a cell writes that member's state for today.
' Load fills the grid first and only then adds a zero-state record for each member who has none,
' so the grid still shows those members as empty until the list is read again.
Imports System.Data.SqlClient
Public Class frmhrkuyetakip
    Dim opr1 As New operator1
    Dim ddl_deg As Int32
    Dim dr, dr2 As DataRow
    Dim vtb As New veritabani
    Dim dt, dt2 As DataTable
    Dim sql As String
    Private Sub txtara_TextChanged(sender As Object, e As EventArgs) Handles txtara.TextChanged
        Try
            Dim joker As String = "%"
            ' Doubling single quotes keeps a typed apostrophe inside the string literal. The
            ' trailing % makes this a prefix match on "ad soyad", so typing "Ali Y" finds "Ali
            ' Yılmaz" but not "Yılmaz Ali".
            sql = "set dateformat dmy select u.uye_id,ad,soyad,t.yoklamadurum from tbl_uye u left join hrk_uyetakip t on t.uye_id=u.uye_id and t.gelistarihi=cast(getdate() as date) where(ad + ' ' + Soyad) like '" & txtara.Text.Replace("'", "''") & joker & "' "
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt

        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub

    Private Sub btnfisliste_Click(sender As Object, e As EventArgs) Handles btnfisliste.Click

        ' Shows the list form before closing this one.
        frmlstuyetakipliste.Show()
        Me.Close()

    End Sub

    Private Sub dgv_tbl_uye_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_tbl_uye.CellContentClick
        ' A row begun in the grid's blank entry row holds no member, so its uye_id is empty.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = dgv_tbl_uye.Columns("yoklamadurum").Index AndAlso Convert.ToString(dgv_tbl_uye.Rows(e.RowIndex).Cells("uye_id").Value) <> "" Then
            ' CellContentClick fires before the check box edit is committed, so without this line
            ' Value would still hold the state from before the click.
            dgv_tbl_uye.CommitEdit(DataGridViewDataErrorContexts.Commit)

            Dim uyeId As Integer = CInt(dgv_tbl_uye.Rows(e.RowIndex).Cells("uye_id").Value)
            Dim durum As Integer = If(CBool(dgv_tbl_uye.Rows(e.RowIndex).Cells("yoklamadurum").Value), 1, 0)
            Dim bugun As Date = Date.Today

            Using bag = vtb.bag
                ' 1) Önce UPDATE: kayıt varsa güncelle
                Using cmdUpd As New SqlCommand("
                UPDATE hrk_uyetakip
                SET yoklamadurum = @durum
                WHERE uye_id = @id AND gelistarihi = @tarih
            ", bag)
                    cmdUpd.Parameters.Add("@id", SqlDbType.Int).Value = uyeId
                    cmdUpd.Parameters.Add("@tarih", SqlDbType.Date).Value = bugun
                    cmdUpd.Parameters.Add("@durum", SqlDbType.Int).Value = durum

                    bag.Open()
                    ' This is an update-then-insert. Zero affected rows means the member has no
                    ' record for today. For example, ticking member 7 with no row yet updates
                    ' nothing and then inserts (7, today, 1).
                    Dim satirEtkilenen As Integer = cmdUpd.ExecuteNonQuery()

                    ' Eğer bugune ait kayıt yoksa ekle
                    If satirEtkilenen = 0 Then
                        Using cmdIns As New SqlCommand("
                        INSERT INTO hrk_uyetakip (uye_id, gelistarihi, yoklamadurum)
                        VALUES (@id, @tarih, @durum)
                    ", bag)
                            cmdIns.Parameters.Add("@id", SqlDbType.Int).Value = uyeId
                            cmdIns.Parameters.Add("@tarih", SqlDbType.Date).Value = bugun
                            cmdIns.Parameters.Add("@durum", SqlDbType.Int).Value = durum
                            cmdIns.ExecuteNonQuery()
                        End Using
                    End If
                End Using
            End Using
        End If
    End Sub

    Private Sub frmhrkuyetakip_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' 1) Üye listesini doldur
        Try
            ' The check box shows today's record, empty where there is none yet.
            sql = "SELECT u.uye_id, ad, soyad, t.yoklamadurum FROM tbl_uye u LEFT JOIN hrk_uyetakip t ON t.uye_id = u.uye_id AND t.gelistarihi = CAST(GETDATE() AS DATE)"
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try

        ' 2) Bugün için kayıt yoksa ekle
        Dim bugun As Date = Date.Today
        ' This loop runs over the rows already bound to the grid, so it only reaches the members
        ' that the load query returned. IF NOT EXISTS makes it add nothing for a member who
        ' already has a record for today.
        For Each row As DataGridViewRow In dgv_tbl_uye.Rows
            If row.IsNewRow Then Continue For
            Dim uyeId As Integer = CInt(row.Cells("uye_id").Value)

            ' Each member gets its own Using block, so whatever bag returns is opened and disposed
            ' once per row.
            Using bag = vtb.bag
                Using cmd As New SqlCommand("
                    IF NOT EXISTS (SELECT 1 FROM hrk_uyetakip 
                                   WHERE uye_id=@id AND gelistarihi=@tarih)
                    BEGIN
                        INSERT INTO hrk_uyetakip(uye_id, gelistarihi, yoklamadurum)
                        VALUES (@id, @tarih, 0)
                    END
                ", bag)
                    cmd.Parameters.Add("@id", SqlDbType.Int).Value = uyeId
                    cmd.Parameters.Add("@tarih", SqlDbType.Date).Value = bugun
                    bag.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Next
    End Sub
End Class
