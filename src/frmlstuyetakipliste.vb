' Shows rows of view_uyetakip in dgv_tbl_uye and lets the user narrow them by name prefix, arrival
' date and attendance flag. Each handler builds a complete SELECT into the shared sql field, runs
' it through vtb.oku_tabloya and rebinds the grid to the new DataTable, so the grid always shows
' whichever handler ran last. Only btnara combines all three filters. The text and check handlers
' each apply only their own filter. Delete removes the selected row by id and then reloads today's
' rows.
Imports System.Data.SqlClient

Public Class frmlstuyetakipliste
    Dim opr1 As New operator1
    Dim ddl_deg As Integer
    Dim dr, dr2 As DataRow
    Dim vtb As New veritabani
    Dim dt, dt2 As DataTable
    ''' <summary>
    ''' Scratch buffer reused by every handler: it first holds a WHERE fragment, then the full
    ''' query, so its value between events means nothing.
    ''' </summary>
    Dim sql As String
    ''' <summary>
    ''' Appended after the typed name to make a prefix match, e.g. "Ali" becomes like 'Ali%'.
    ''' </summary>
    Dim joker As Char = "%"c
    Dim filtre As String = ""

    Private Sub frmlstuyetakipliste_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Today's rows: year, month and day are compared. "set dateformat dmy" makes the server
        ' read date literals as day/month/year.
        sql = "set dateformat dmy select uyetakip_id,uye_id,ad,soyad,telefon,kayittarihi,gelistarihi,yoklamadurum from view_uyetakip where year(gelistarihi) = " & Now.Year.ToString & " and month(gelistarihi) = " & Now.Month.ToString & " and day(gelistarihi) = " & Now.Day.ToString & " order by uyetakip_id desc"
        dt = vtb.oku_tabloya(sql)
        dgv_tbl_uye.DataSource = dt
    End Sub

    ''' <summary>
    ''' Collects " and ..." clauses into sql and places them after "where 1=1", so each clause can
    ''' begin with "and" whichever of them are present.
    ''' </summary>
    Private Sub btnara_Click(sender As Object, e As EventArgs) Handles btnara.Click
        Try
            lbluyari.Text = ""
            sql = ""
            If txt_nva_soyad.Text <> "" Then
                ' Compares against first name, space and surname, so typing part of the surname
                ' alone doesn't match; a quote is doubled, so O'Neil becomes 'O''Neil%'.
                sql = sql & " and (ad + ' ' + Soyad) like '" & txt_nva_soyad.Text.Replace("'", "''") & joker & "'"
            End If
            '*****************************************
            If msk_dat_gelistarihi1.Text <> "  .  ." And msk_dat_gelistarihi2.Text = "  .  ." Then
                ' The code treats "  .  ." as an empty masked box. With only the first date given,
                ' gelistarihi must equal it exactly.
                sql = sql & " and gelistarihi='" & msk_dat_gelistarihi1.Text & "' "
            End If
            If msk_dat_gelistarihi1.Text = "  .  ." And msk_dat_gelistarihi2.Text <> "  .  ." Then
                ' With only the second date given, everything from 01.01.1900 up to that date,
                ' inclusive, matches.
                sql = sql & " and gelistarihi  between '01.01.1900' and  '" & msk_dat_gelistarihi2.Text & "' "
            End If
            If msk_dat_gelistarihi1.Text = "  .  ." And msk_dat_gelistarihi2.Text = "  .  ." Then
                ' With both boxes empty, no date restriction is added.
                sql = sql & " and 1=1 "
            End If

            If msk_dat_gelistarihi1.Text <> "  .  ." And msk_dat_gelistarihi2.Text <> "  .  ." Then
                ' With both dates given, the range is inclusive at both ends. Under dateformat
                ' dmy, text typed as dd.mm.yyyy is read day first.
                sql = sql & " and gelistarihi>='" & msk_dat_gelistarihi1.Text & "' and gelistarihi<='" & msk_dat_gelistarihi2.Text & "'"
            End If
            '*****************************************
            If chkgeldi.Checked = True And chkgelmedi.Checked = False Then
                ' If both boxes or neither box is checked, no attendance clause is added and both
                ' states are listed.
                sql = sql & " and yoklamadurum = 1"
            ElseIf chkgeldi.Checked = False And chkgelmedi.Checked = True Then
                sql = sql & " and  yoklamadurum = 0"
            End If


            Dim sql2 As String = "set dateformat dmy select uyetakip_id,uye_id,ad,soyad,telefon,kayittarihi,gelistarihi,yoklamadurum from view_uyetakip where 1=1  " & sql & " order by uyetakip_id desc"
            dt = vtb.oku_tabloya(sql2)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception
            ' A date the server can't read, such as 31.02.2025, fails the query.
            lbluyari.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Works out the filter from both check boxes, so this handler and chkgelmedi's give the same
    ''' result. The query ignores name and dates, has no ORDER BY, and any error is swallowed,
    ''' leaving the grid unchanged.
    ''' </summary>
    Private Sub chkgeldi_CheckedChanged(sender As Object, e As EventArgs) Handles chkgeldi.CheckedChanged 'Geldileri listeler
        Try

            If chkgeldi.Checked = True And chkgelmedi.Checked = False Then
                filtre = "WHERE yoklamadurum = 1"
            ElseIf chkgeldi.Checked = False And chkgelmedi.Checked = True Then
                filtre = "WHERE yoklamadurum = 0"
            Else
                filtre = ""
            End If

            sql = "set dateformat dmy select uyetakip_id,uye_id,ad,soyad,telefon,kayittarihi,gelistarihi,yoklamadurum from view_uyetakip " & filtre
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkgelmedi_CheckedChanged(sender As Object, e As EventArgs) Handles chkgelmedi.CheckedChanged 'Gelmeyenleri listeler
        '***************************************
        Try
            ' This local hides the filtre field, so the field keeps whatever chkgeldi's handler
            ' last stored.
            Dim filtre As String = ""

            If chkgeldi.Checked = True And chkgelmedi.Checked = False Then
                filtre = "WHERE yoklamadurum = 1"
            ElseIf chkgeldi.Checked = False And chkgelmedi.Checked = True Then
                filtre = "WHERE yoklamadurum = 0"
            Else
                filtre = ""
            End If

            sql = "set dateformat dmy select uyetakip_id,uye_id,ad,soyad,telefon,kayittarihi,gelistarihi,yoklamadurum from view_uyetakip " & filtre
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception
        End Try
        '***************************************
    End Sub
    Private Sub txt_nva_soyad_TextChanged(sender As Object, e As EventArgs) Handles txt_nva_soyad.TextChanged
        Try
            ' Runs on every keystroke and replaces any date or attendance filtering. An empty box
            ' gives like '%', which lists all rows.
            sql = "set dateformat dmy select uyetakip_id,uye_id,ad,soyad,telefon,kayittarihi,gelistarihi,yoklamadurum from view_uyetakip where(ad + ' ' + Soyad) like '" & txt_nva_soyad.Text.Replace("'", "''") & joker & "' "

            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnkasatarihsec_Click(sender As Object, e As EventArgs) Handles btnkasatarihsec.Click
        ' secim's text is set before ShowDialog so the dialog can read it while open. ShowDialog
        ' blocks until the dialog closes.
        frmtarihsaat.secim.Text = "gelistarihi1"
        frmtarihsaat.ShowDialog()
    End Sub

    Private Sub btnsontarihsec_Click(sender As Object, e As EventArgs) Handles btnsontarihsec.Click
        frmtarihsaat.secim.Text = "gelistarihi2"
        frmtarihsaat.ShowDialog()
    End Sub

    Private Sub btntemizle_Click(sender As Object, e As EventArgs) Handles btntemizle.Click
        ' Each assignment that changes a value raises that control's change handler, so clearing
        ' can run several queries in turn.
        txt_nva_soyad.Text = ""
        msk_dat_gelistarihi1.Text = "  . ."
        msk_dat_gelistarihi2.Text = "  . ."
        chkgeldi.Checked = False
        chkgelmedi.Checked = False
    End Sub

    Private Sub btnsil_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnsil.Click
        Try
            ' Reading the id first means no selected row, or an id that can't be converted, throws
            ' before any connection opens, and the message lands in lbluyari.
            Dim val As Integer = CInt(dgv_tbl_uye.CurrentRow.Cells("uyetakip_id").Value)
            lbluyari.Text = ""

            ' Using disposes the command and connection even if ExecuteNonQuery throws. Open is
            ' called below, so vtb.bag must hand back a closed connection, since opening an open
            ' one throws.
            Using com As New SqlCommand(), baglanti As SqlConnection = vtb.bag()
                com.Connection = baglanti
                com.CommandText = "delete from hrk_uyetakip where uyetakip_id=@uyetakip_id"
                ' The id goes in as an Int parameter, so the cell value is never spliced into the
                ' SQL text.
                com.Parameters.Add("@uyetakip_id", SqlDbType.Int).Value = dgv_tbl_uye.CurrentRow.Cells("uyetakip_id").Value
                com.Connection.Open()
                com.ExecuteNonQuery()
                com.Connection.Close()
            End Using

            ' Reloads today's rows as Load does, so any active filters are dropped.
            sql = "set dateformat dmy select uyetakip_id,uye_id,ad,soyad,telefon,kayittarihi,gelistarihi,yoklamadurum from view_uyetakip where year(gelistarihi) = " & Now.Year.ToString & " and month(gelistarihi) = " & Now.Month.ToString & " and day(gelistarihi) = " & Now.Day.ToString & " order by uyetakip_id desc"
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt

        Catch ex As Exception
            lbluyari.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Same four-way date logic as btnara, but without the name and attendance filters. It fires on
    ''' each character, so a half-typed date makes the query fail, and the empty Catch leaves the
    ''' previous rows showing.
    ''' </summary>
    Private Sub msk_dat_gelistarihi1_TextChanged(sender As Object, e As EventArgs) Handles msk_dat_gelistarihi1.TextChanged
        Try
            sql = ""
            '*****************************************
            If msk_dat_gelistarihi1.Text <> "  .  ." And msk_dat_gelistarihi2.Text = "  .  ." Then
                sql = " and gelistarihi='" & msk_dat_gelistarihi1.Text & "' "
            End If
            If msk_dat_gelistarihi1.Text = "  .  ." And msk_dat_gelistarihi2.Text <> "  .  ." Then
                sql = " and gelistarihi  between '01.01.1900' and  '" & msk_dat_gelistarihi2.Text & "' "
            End If
            If msk_dat_gelistarihi1.Text = "  .  ." And msk_dat_gelistarihi2.Text = "  .  ." Then
                sql = " and 1=1 "
            End If

            If msk_dat_gelistarihi1.Text <> "  .  ." And msk_dat_gelistarihi2.Text <> "  .  ." Then
                sql = " and gelistarihi>='" & msk_dat_gelistarihi1.Text & "' and gelistarihi<='" & msk_dat_gelistarihi2.Text & "'"
            End If
            '*****************************************
            sql = "set dateformat dmy select uyetakip_id,uye_id,ad,soyad,telefon,kayittarihi,gelistarihi,yoklamadurum from view_uyetakip where 1=1 " & sql & " order by uyetakip_id desc"

            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the first date box's handler. A change to the date rules has to be repeated here,
    ''' there and in btnara.
    ''' </summary>
    Private Sub msk_dat_gelistarihi2_TextChanged(sender As Object, e As EventArgs) Handles msk_dat_gelistarihi2.TextChanged
        Try
            sql = ""
            '*****************************************
            If msk_dat_gelistarihi1.Text <> "  .  ." And msk_dat_gelistarihi2.Text = "  .  ." Then
                sql = " and gelistarihi='" & msk_dat_gelistarihi1.Text & "' "
            End If
            If msk_dat_gelistarihi1.Text = "  .  ." And msk_dat_gelistarihi2.Text <> "  .  ." Then
                sql = " and gelistarihi  between '01.01.1900' and  '" & msk_dat_gelistarihi2.Text & "' "
            End If
            If msk_dat_gelistarihi1.Text = "  .  ." And msk_dat_gelistarihi2.Text = "  .  ." Then
                sql = " and 1=1 "
            End If

            If msk_dat_gelistarihi1.Text <> "  .  ." And msk_dat_gelistarihi2.Text <> "  .  ." Then
                sql = " and gelistarihi>='" & msk_dat_gelistarihi1.Text & "' and gelistarihi<='" & msk_dat_gelistarihi2.Text & "'"
            End If
            '*****************************************
            sql = "set dateformat dmy select uyetakip_id,uye_id,ad,soyad,telefon,kayittarihi,gelistarihi,yoklamadurum from view_uyetakip where 1=1 " & sql & " order by uyetakip_id desc"
            ' Ordering by uyetakip_id descending puts the highest ids first, as in Load and
            ' btnara.
            dt = vtb.oku_tabloya(sql)
            dgv_tbl_uye.DataSource = dt

        Catch ex As Exception
        End Try
    End Sub
End Class
