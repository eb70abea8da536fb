' Keeps member records in tbl_uye. It validates the entry fields, then inserts, updates or deletes
' a row with SqlCommand objects on the vtb.bag connection, and reloads the grid through
' vtb.oku_tabloya. Clicking a grid row copies that record back into the fields. Clearing the
' fields and the criteria search go through opr1.komut_calistir with pnl_tbl_uye as the panel.
' Update and delete take the member id from the grid's current row, so a row must be selected
' before either button is used.
Imports System.Data.SqlClient

Public Class frmtbluye
    Dim opr1 As New operator1
    Dim ddl_deg As Integer
    Private Sub btnkayittarihsec_Click(sender As Object, e As EventArgs) Handles btnkayittarihsec.Click
        ' The text written into frmtarihsaat.secim before ShowDialog is all that tells the shared
        ' date dialog apart for the three date buttons. The dialog is modal, so this handler
        ' resumes only after it closes.
        frmtarihsaat.secim.Text = "kayittarihi"
        frmtarihsaat.ShowDialog()

    End Sub

    Private Sub btnodemetarihsec_Click(sender As Object, e As EventArgs) Handles btnodemetarihsec.Click
        frmtarihsaat.secim.Text = "odemetarihi"
        frmtarihsaat.ShowDialog()
    End Sub
    Sub yeni()
        'alanları temizler ddl lerı düzenler
        opr1.komut_calistir("temizle", 0, "uye_id", "", "", pnl_tbl_uye)
        ' The warning label is reset here because komut_calistir is only given the controls of
        ' pnl_tbl_uye.
        lbluyari.Text = ""
        ' Focus goes back to the first name field, which is where the KeyPress chain of fields
        ' starts.
        txt_nva_ad.Focus()
    End Sub
    'Yeni Butonu İşlem
    Private Sub btnyeni_Click(sender As Object, e As EventArgs) Handles btnyeni.Click
        yeni()
    End Sub
    'Veri Kontrol
    Dim dr As DataRow
    Dim dr2 As DataRow
    Dim vtb As New veritabani
    Dim dt, dt2 As DataTable
    Dim sql As String
    ''' <summary>
    ''' Checks the required fields in order and stops at the first missing one, showing its message.
    ''' Occupation, e-mail and address may stay empty. The result is True only when every check
    ''' passes; otherwise it returns Nothing, which the callers' If treats as False.
    ''' </summary>
    Public Function verikontrol()
        lbluyari.Text = ""

        ' sonuc is untyped and starts as Nothing. Only the final branch sets it, and that branch
        ' is reached only when all earlier checks have passed.
        Dim sonuc

        If txt_nva_ad.Text = "" Then
            MessageBox.Show("Adı giriniz")

        ElseIf txt_nva_soyad.Text = "" Then
            MessageBox.Show("Soyadı giriniz")
        ElseIf msk_dat_dogumtarihi.Text = "  .  ." Then
            MessageBox.Show("Doğum Tarihini Seçiniz")

        ElseIf txt_nva_telefon.Text = "" Then
            MessageBox.Show("Telefonu Giriniz")

        ElseIf msk_dat_kayittarihi.Text = "  .  ." Then
            MessageBox.Show("Kayıt Tarihini Seçiniz")

        ElseIf msk_dat_odemetarihi.Text = "  .  ." Then
            MessageBox.Show("Ödeme Tarihini Seçiniz")

        ElseIf txt_mny_kursucret.Text = "" Then
            MessageBox.Show("Kurs Ücretini giriniz")

        ElseIf msk_dat_dogumtarihi.Text <> "  .  ." And msk_dat_kayittarihi.Text <> "  .  ." And msk_dat_odemetarihi.Text <> "  .  ." Then
            sonuc = True

        End If

        Return (sonuc)
    End Function
    'Kaydet Butonu İşlem
    Private Sub btnkaydet_Click(sender As Object, e As EventArgs) Handles btnkaydet.Click
        Try
            If verikontrol() Then
                lbluyari.Text = ""
                Dim kmt = New SqlCommand
                kmt.Connection = vtb.bag
                ' "set dateformat dmy" makes the server read the date strings day first. For
                ' example, "05.03.2001" becomes 5 March 2001. Without it, the server's own date
                ' order would apply to the NVarChar date values sent below.
                kmt.CommandText = "set dateformat dmy insert into tbl_uye(ad,soyad,dogumtarihi,meslek,telefon,email,kayittarihi,odemetarihi,kursucret,adres) values(@ad,@soyad,@dogumtarihi,@meslek,@telefon,@email,@kayittarihi,@odemetarihi,@kursucret,@adres)"
                kmt.Parameters.Add("@ad", SqlDbType.NVarChar).Value = txt_nva_ad.Text
                kmt.Parameters.Add("@soyad", SqlDbType.NVarChar).Value = txt_nva_soyad.Text
                kmt.Parameters.Add("@dogumtarihi", SqlDbType.NVarChar).Value = msk_dat_dogumtarihi.Text
                kmt.Parameters.Add("@meslek", SqlDbType.NVarChar).Value = txt_nva_meslek.Text
                kmt.Parameters.Add("@telefon", SqlDbType.NVarChar).Value = txt_nva_telefon.Text
                kmt.Parameters.Add("@email", SqlDbType.NVarChar).Value = txt_nva_email.Text
                kmt.Parameters.Add("@kayittarihi", SqlDbType.NVarChar).Value = msk_dat_kayittarihi.Text
                kmt.Parameters.Add("@odemetarihi", SqlDbType.NVarChar).Value = msk_dat_odemetarihi.Text
                ' The fee is passed as text to a Money parameter, so the conversion happens when
                ' the command runs. Text that cannot be converted raises an exception there, which
                ' the Catch shows in lbluyari.
                kmt.Parameters.Add("@kursucret", SqlDbType.Money).Value = txt_mny_kursucret.Text
                kmt.Parameters.Add("@adres", SqlDbType.NVarChar).Value = txt_nva_adres.Text

                kmt.Connection.Open()
                kmt.ExecuteNonQuery()
                kmt.Connection.Close()


                ' The whole table is read again so that the new row appears in the grid.
                sql = "select * from tbl_uye"
                dt = vtb.oku_tabloya(sql)
                dgv_tbl_uye.DataSource = dt


            End If


        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub

    'Güncelle Butonu İşlem
    Private Sub btnguncelle_Click(sender As Object, e As EventArgs) Handles btnguncelle.Click

        Try


            If verikontrol() Then
                lbluyari.Text = ""


                Dim kmt = New SqlCommand
                kmt.Connection = vtb.bag
                Dim ID As Integer
                ' If no grid row is selected, CurrentRow is Nothing, this line throws, and the
                ' message ends up in lbluyari without any update being made.
                ID = dgv_tbl_uye.CurrentRow.Cells("uye_id").Value
                ' Every column is overwritten from the fields, but only for the row whose uye_id
                ' matches the selected grid row.
                kmt.CommandText = "set dateformat dmy update tbl_uye set ad=@ad,soyad=@soyad,dogumtarihi=@dogumtarihi,meslek=@meslek,telefon=@telefon,email=@email,kayittarihi=@kayittarihi,odemetarihi=@odemetarihi,kursucret=@kursucret,adres=@adres where uye_id=@uye_id"
                kmt.Parameters.Add("@ad", SqlDbType.NVarChar).Value = txt_nva_ad.Text
                kmt.Parameters.Add("@soyad", SqlDbType.NVarChar).Value = txt_nva_soyad.Text
                kmt.Parameters.Add("@dogumtarihi", SqlDbType.NVarChar).Value = msk_dat_dogumtarihi.Text
                kmt.Parameters.Add("@meslek", SqlDbType.NVarChar).Value = txt_nva_meslek.Text
                kmt.Parameters.Add("@telefon", SqlDbType.NVarChar).Value = txt_nva_telefon.Text
                kmt.Parameters.Add("@email", SqlDbType.NVarChar).Value = txt_nva_email.Text
                kmt.Parameters.Add("@kayittarihi", SqlDbType.NVarChar).Value = msk_dat_kayittarihi.Text
                kmt.Parameters.Add("@odemetarihi", SqlDbType.NVarChar).Value = msk_dat_odemetarihi.Text
                kmt.Parameters.Add("@kursucret", SqlDbType.Money).Value = txt_mny_kursucret.Text
                kmt.Parameters.Add("@adres", SqlDbType.NVarChar).Value = txt_nva_adres.Text
                kmt.Parameters.Add("@uye_id", SqlDbType.Int).Value = ID

                kmt.Connection.Open()
                kmt.ExecuteNonQuery()
                kmt.Connection.Close()


                sql = "select * from tbl_uye"
                dt = vtb.oku_tabloya(sql)
                dgv_tbl_uye.DataSource = dt


            End If

        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub

    'Sil Butonu İşlem
    Private Sub btnsil_Click(sender As Object, e As EventArgs) Handles btnsil.Click
        Try

            Dim uyeid As Integer
            ' The id is read from the grid, not from txt_int_uye_id, so the row that gets deleted
            ' is the grid's current row.
            uyeid = dgv_tbl_uye.CurrentRow.Cells("uye_id").Value
            'Sorgula
            'Önce uyenin üyelik bilgilerinde kullanılıp kullanılmadığı kontrol edilir
            sql = "set dateformat dmy select uye_id from tbl_uye where uye_id=" & uyeid.ToString()
            Dim dt2 As DataTable = vtb.oku_tabloya(sql)

            'Ders Takipte kullanılmış mı
            Dim takipsorgu As String = "set dateformat dmy select uye_id from hrk_uyetakip  where uye_id=" & uyeid.ToString()
            dt2 = vtb.oku_tabloya(takipsorgu)

            'Ödeme Takibinde kullanılma kontrol
            Dim dt3 As DataTable
            Dim hesapsorgu As String = "set dateformat dmy select uye_id from hrk_uyehesap where uye_id=" & uyeid.ToString()
            dt3 = vtb.oku_tabloya(hesapsorgu)

            If dt2.Rows.Count > 0 Then
                lbluyari.Text = "Üye Takipte İşlem Görmüş"
            ElseIf dt3.Rows.Count > 0 Then
                lbluyari.Text = "Üye Ödemede İşlem Görmüş"
            Else
                lbluyari.Text = ""
                'kaydı siler
                Dim kmt = New SqlCommand
                kmt.Connection = vtb.bag
                kmt.CommandText = "delete from tbl_uye where uye_id=@uye_id"
                ' The id is read from the current row again here, not from uyeid, so the current
                ' row must stay the same between the checks and the delete.
                kmt.Parameters.Add("@uye_id", SqlDbType.Int).Value = dgv_tbl_uye.CurrentRow.Cells("uye_id").Value
                kmt.Connection.Open()
                kmt.ExecuteNonQuery()
                kmt.Connection.Close()

                'dgv sıfırlar
                yeni()
                sql = "select * from tbl_uye"
                dt = vtb.oku_tabloya(sql)
                dgv_tbl_uye.DataSource = dt
            End If
        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub

    'Ara Butonu İşlem
    Private Sub btnara_Click(sender As Object, e As EventArgs) Handles btnara.Click

        Try

            ' yeni runs only after sorgula has passed pnl_tbl_uye to komut_calistir, so the fields
            ' are cleared after the search and not before it.
            sorgula()
            yeni()


        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub

    Private Sub txt_nva_ad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nva_ad.KeyPress
        ' Each field's KeyPress hands the next control to vtb.altagecir. The chain runs: first
        ' name, surname, birth date, occupation, phone, e-mail, registration date, payment date,
        ' fee, address, and then the save button.
        vtb.altagecir(txt_nva_soyad, e)
    End Sub

    Private Sub txt_nva_soyad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nva_soyad.KeyPress
        vtb.altagecir(msk_dat_dogumtarihi, e)
    End Sub

    Private Sub msk_dat_dogumtarihi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles msk_dat_dogumtarihi.KeyPress
        vtb.altagecir(txt_nva_meslek, e)
    End Sub

    Private Sub txt_nva_meslek_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nva_meslek.KeyPress
        vtb.altagecir(txt_nva_telefon, e)
    End Sub

    Private Sub txt_nva_telefon_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nva_telefon.KeyPress
        vtb.altagecir(txt_nva_email, e)
    End Sub

    Private Sub txt_nva_email_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nva_email.KeyPress
        vtb.altagecir(msk_dat_kayittarihi, e)
    End Sub

    Private Sub msk_dat_kayittarihi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles msk_dat_kayittarihi.KeyPress
        vtb.altagecir(msk_dat_odemetarihi, e)
    End Sub

    Private Sub msk_dat_odemetarihi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles msk_dat_odemetarihi.KeyPress
        vtb.altagecir(txt_mny_kursucret, e)
    End Sub

    Sub sorgula()
        Try
            'seçilen where kriterleri ile sorgular 
            dt = opr1.komut_calistir("sorgula", 0, "uye_id", "", "", pnl_tbl_uye)
            dgv_tbl_uye.DataSource = dt

        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub
    Private Sub frmtbluye_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            sql = "select * from tbl_uye"
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
            ' The grid is filled first and then the fields are cleared, so the form opens with
            ' every member listed and an empty entry panel.
            yeni()

        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub

    Private Sub txtara_TextChanged(sender As Object, e As EventArgs) Handles txtara.TextChanged
        Try
            Dim joker As String = "%"
            ' Runs on every keystroke as a prefix match on first name and surname joined by a
            ' space. Typing "Ali Y" matches "Ali Yılmaz", and an empty box becomes '%', which
            ' matches every row where the joined name is not NULL. Single quotes are doubled, so
            ' "O'N" is sent as 'O''N%'.
            sql = "set dateformat dmy select * from tbl_uye where(ad + ' ' + Soyad) like '" & txtara.Text.Replace("'", "''") & joker & "' "
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub

    'Tabloda Tıklayınca Üyeyi Getirir
    Private Sub dgv_tbl_uye_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_tbl_uye.CellClick
        Dim sorgu As String
        Dim ID As Integer

        Try
            ' Clicks on a row whose id cell is Nothing or DBNull are ignored, for example the
            ' grid's blank new-row line.
            If Not (dgv_tbl_uye.CurrentRow.Cells("uye_id").Value Is Nothing Or IsDBNull(dgv_tbl_uye.CurrentRow.Cells("uye_id").Value)) Then
                ID = dgv_tbl_uye.CurrentRow.Cells("uye_id").Value

                sorgu = "set dateformat dmy select * from tbl_uye where uye_id=" & ID

                dt = vtb.oku_tabloya(sorgu)
                ' If the id no longer exists in the table, Rows(0) throws here and the message
                ' goes to lbluyari, leaving the fields unchanged.
                dr = dt.Rows(0)
                For Each dr As DataRow In dt.Rows

                    txt_int_uye_id.Text = dr.Item("uye_id").ToString
                    txt_nva_ad.Text = dr.Item("ad").ToString
                    txt_nva_soyad.Text = dr.Item("soyad").ToString
                    ' Dates are written as dd.MM.yyyy to fit the mask. For example, a stored 5
                    ' March 2001 shows as "05.03.2001", the same form that "set dateformat dmy"
                    ' reads back on save.
                    msk_dat_dogumtarihi.Text = String.Format("{0:dd.MM.yyyy}", dr.Item("dogumtarihi"))
                    txt_nva_meslek.Text = dr.Item("meslek").ToString
                    txt_nva_telefon.Text = dr.Item("telefon").ToString
                    txt_nva_email.Text = dr.Item("email").ToString
                    msk_dat_kayittarihi.Text = String.Format("{0:dd.MM.yyyy}", dr.Item("kayittarihi"))
                    msk_dat_odemetarihi.Text = String.Format("{0:dd.MM.yyyy}", dr.Item("odemetarihi"))
                    txt_mny_kursucret.Text = dr.Item("kursucret").ToString
                    txt_nva_adres.Text = dr.Item("adres").ToString


                Next

            End If

        Catch ex As Exception
            lbluyari.Text = ex.Message

        End Try
    End Sub

    Private Sub txt_mny_kursucret_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_mny_kursucret.KeyPress
        vtb.altagecir(txt_nva_adres, e)
    End Sub

    Private Sub dgv_tbl_uye_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgv_tbl_uye.CellFormatting
        ' Only the kursucret column is reformatted. A numeric value such as 1500 is shown with two
        ' decimals in the current culture's number format, followed by the lira sign. Setting
        ' FormattingApplied stops the grid from formatting the value again.
        If dgv_tbl_uye.Columns(e.ColumnIndex).Name = "kursucret" Then
            If e.Value IsNot Nothing AndAlso IsNumeric(e.Value) Then
                e.Value = Convert.ToDecimal(e.Value).ToString("N2") & " ₺"
                e.FormattingApplied = True
            End If
        End If
    End Sub

    Private Sub txt_nva_adres_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nva_adres.KeyPress
        ' The address field ends the chain by passing the save button to altagecir instead of
        ' another field.
        vtb.altagecir(btnkaydet, e)
    End Sub

    Private Sub btndogtarsec_Click(sender As Object, e As EventArgs) Handles btndogtarsec.Click
        ' "dogumtarihi" marks this call of the shared date dialog as the birth-date choice.
        frmtarihsaat.secim.Text = "dogumtarihi"
        frmtarihsaat.ShowDialog()
    End Sub
End Class
