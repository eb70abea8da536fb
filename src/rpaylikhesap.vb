''' <summary>
''' For a chosen year, the form lists one row per member with twelve month columns, each marked paid
''' or unpaid, and colours those cells green or red. Load, a year change and each edit of the name
''' box all call aylikgostersql with the year and the current name filter, run the SQL through
''' vtb.oku_tabloya, and bind the returned table, held in dt, to the grid. Because the filter text
''' is read from its control at build time, every path gives the same query for the same year and
''' name.
''' </summary>
Public Class rpaylikhesap
    Dim opr1 As New operator1
    Dim ddl_deg As Integer

    Dim dr As DataRow
    Dim dr2 As DataRow
    Dim vtb As New veritabani
    Dim dt, dt2 As DataTable
    Dim sql As String

    ''' <summary>
    ''' Only cells whose text exactly matches one of the two status strings from the month columns
    ''' are coloured; id and name cells keep the default style.
    ''' </summary>
    Private Sub dgv_tbl_uye_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgv_tbl_uye.CellFormatting


            If e.Value IsNot Nothing Then
            If e.Value.ToString() = "ÖDENDİ" Then
                e.CellStyle.BackColor = Color.LightGreen
            ElseIf e.Value.ToString() = "ÖDENMEDİ" Then
                e.CellStyle.BackColor = Color.LightCoral
            End If
        End If
    End Sub

    ''' <summary>
    ''' The year is an Integer, so only digits are concatenated into the join; the name filter is
    ''' the only user text put into the SQL.
    ''' </summary>
    Function aylikgostersql(yil As Integer)
        Dim joker = "%"c
        ' Each month column takes the MAX of the cast paid flag over that month's payments. A
        ' single paid row (1) makes the month "ÖDENDİ", while no row at all gives NULL and shows
        ' "ÖDENMEDİ". The year sits in the join, so a member with no payment that year still gets a
        ' row.
        Dim aylik = "
SELECT 
    u.uye_id,
    u.ad,
    u.soyad,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 1 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Ocak,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 2 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Subat,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 3 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Mart,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 4 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Nisan,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 5 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Mayis,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 6 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Haziran,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 7 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Temmuz,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 8 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Agustos,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 9 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Eylul,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 10 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Ekim,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 11 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Kasim,

    CASE MAX(CASE WHEN MONTH(h.odemetarih) = 12 THEN CAST(h.odemedurum AS INT) END)
        WHEN 1 THEN 'ÖDENDİ' ELSE 'ÖDENMEDİ' END AS Aralik

FROM tbl_uye AS u
LEFT JOIN hrk_uyehesap AS h ON u.uye_id = h.uye_id AND Year(h.odemetarih) = " & yil

        If txt_nva_soyad.Text <> "" Then
            ' A prefix match on "ad soyad" with single quotes doubled, so a name like O'Neil stays
            ' inside the literal; typing "Ali Y" gives like 'Ali Y%', which matches "Ali Yılmaz".
            aylik += " WHERE (u.ad+' '+u.soyad)  like '" & txt_nva_soyad.Text.Replace("'", "''") & joker & "'"
        End If


        ' Appended last so GROUP BY and ORDER BY always follow the optional WHERE clause.
        aylik += " GROUP BY u.uye_id, u.ad, u.soyad ORDER BY u.ad, u.soyad"


        Return aylik
    End Function
    Private Sub cmbyil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbyil.SelectedIndexChanged
        ' The combo text must be a whole number here, since Convert.ToInt32 throws otherwise.
        Dim yil As Integer = Convert.ToInt32(cmbyil.Text)
        dt = vtb.oku_tabloya(aylikgostersql(yil))

        dgv_tbl_uye.DataSource = dt

    End Sub

    Private Sub txt_nva_soyad_TextChanged(sender As Object, e As EventArgs) Handles txt_nva_soyad.TextChanged
        ' Every keystroke re-runs the query for the currently selected year, or nothing while the
        ' year box holds no whole number.
        Dim yil As Integer
        If Not Integer.TryParse(cmbyil.Text, yil) Then Exit Sub
        dt = vtb.oku_tabloya(aylikgostersql(yil))

        dgv_tbl_uye.DataSource = dt


    End Sub

    Private Sub rpaylikhesap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim yil As Integer

        yil = Now.Year
        cmbyil.SelectedText = Now.Year.ToString
        ' The current year from yil is passed straight to the builder rather than read back from
        ' the combo text.
        dt = vtb.oku_tabloya(aylikgostersql(yil))
        dgv_tbl_uye.DataSource = dt



    End Sub
End Class
