' Shows, for one year, the paid course fees summed per month in the grid and the year's paid total
' in a label. On load and on every year change the same two steps run: aylikgostersql builds a
' one-row query with twelve month columns, which goes through veritabani.oku_tabloya and is bound
' to the grid, then a second query sums the paid fees for that year. CellFormatting turns the
' numeric month cells into two-decimal amounts with the lira sign.
Imports System.Data.SqlClient

Public Class rpayliktoplam
    Private opr1 As New operator1

    Private ddl_deg As Integer
    Private dr, dr2 As DataRow
    Private vtb As New veritabani
    Private dt, dt2 As DataTable
    Private sql As String

    Private Sub cmbyil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbyil.SelectedIndexChanged
        ' Clearing first means a failed or empty total query leaves the label blank rather than
        ' showing the previous year's figure.
        lbltoplamodenen.Text = ""
        ' The combo text must parse as an integer, or Convert.ToInt32 throws before any query
        ' runs.
        Dim yil As Integer = Convert.ToInt32(cmbyil.Text)

        ' Aylık detaylar
        dt2 = vtb.oku_tabloya(aylikgostersql(yil))
        dgv_tbl_uye.DataSource = dt2

        ' Yıllık toplam
        sql = "
SELECT 
    ISNULL(SUM(kursucret), 0) AS YillikToplam
FROM hrk_uyehesap
WHERE odemedurum = 1 
  AND YEAR(odemeTarih) = " & yil

        ' An aggregate with no GROUP BY always yields one row, and ISNULL turns an empty year into
        ' 0, so the label shows 0.00 ₺ rather than staying blank.
        Dim dtToplam As DataTable = vtb.oku_tabloya(sql)
        If dtToplam.Rows.Count > 0 Then
            Dim uyeToplam As Decimal = Convert.ToDecimal(dtToplam.Rows(0)("YillikToplam"))
            lbltoplamodenen.Text = uyeToplam.ToString("N2") & " ₺"
        End If
    End Sub

    Private Sub dgv_tbl_uye_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgv_tbl_uye.CellFormatting

        ' These names must match the column aliases in aylikgostersql exactly; any other column
        ' keeps its default formatting.
        Dim ayKolonlari = {"Ocak", "Subat", "Mart", "Nisan", "Mayis", "Haziran",
                           "Temmuz", "Agustos", "Eylul", "Ekim", "Kasim", "Aralik"}
        Dim kolonAdi = dgv_tbl_uye.Columns(e.ColumnIndex).Name

        If ayKolonlari.Contains(kolonAdi) Then
            ' When the year has no rows, each SUM returns NULL (the ELSE 0 only applies per row),
            ' so the cell holds DBNull, fails IsNumeric and is left as is.
            If e.Value IsNot Nothing AndAlso IsNumeric(e.Value) Then
                e.Value = Convert.ToDecimal(e.Value).ToString("N2") & " ₺"
                e.FormattingApplied = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Also overwrites the shared sql field. Example: for 2024 a paid March row adds its kursucret
    ''' to Mart, while an unpaid row in the same year adds 0.
    ''' </summary>
    Public Function aylikgostersql(ByVal yil As Integer)
        sql = "
SELECT
    SUM(CASE WHEN MONTH(odemetarih)=1  AND odemedurum=1 THEN kursucret ELSE 0 END) AS Ocak,
    SUM(CASE WHEN MONTH(odemetarih)=2  AND odemedurum=1 THEN kursucret ELSE 0 END) AS Subat,
    SUM(CASE WHEN MONTH(odemetarih)=3  AND odemedurum=1 THEN kursucret ELSE 0 END) AS Mart,
    SUM(CASE WHEN MONTH(odemetarih)=4  AND odemedurum=1 THEN kursucret ELSE 0 END) AS Nisan,
    SUM(CASE WHEN MONTH(odemetarih)=5  AND odemedurum=1 THEN kursucret ELSE 0 END) AS Mayis,
    SUM(CASE WHEN MONTH(odemetarih)=6  AND odemedurum=1 THEN kursucret ELSE 0 END) AS Haziran,
    SUM(CASE WHEN MONTH(odemetarih)=7  AND odemedurum=1 THEN kursucret ELSE 0 END) AS Temmuz,
    SUM(CASE WHEN MONTH(odemetarih)=8  AND odemedurum=1 THEN kursucret ELSE 0 END) AS Agustos,
    SUM(CASE WHEN MONTH(odemetarih)=9  AND odemedurum=1 THEN kursucret ELSE 0 END) AS Eylul,
    SUM(CASE WHEN MONTH(odemetarih)=10 AND odemedurum=1 THEN kursucret ELSE 0 END) AS Ekim,
    SUM(CASE WHEN MONTH(odemetarih)=11 AND odemedurum=1 THEN kursucret ELSE 0 END) AS Kasim,
    SUM(CASE WHEN MONTH(odemetarih)=12 AND odemedurum=1 THEN kursucret ELSE 0 END) AS Aralik
FROM hrk_uyehesap
WHERE YEAR(odemetarih)=" & yil

        Return sql
    End Function


    ''' <summary>
    ''' Starts on the current year and runs the same two queries as the year-change handler.
    ''' </summary>
    Private Sub rpayliktoplam_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim yil As Integer = Now.Year
        cmbyil.SelectedText = Now.Year.ToString

        dt = vtb.oku_tabloya(aylikgostersql(yil))
        dgv_tbl_uye.DataSource = dt

        ' Yıllık toplam
        sql = "
SELECT 
    ISNULL(SUM(kursucret), 0) AS YillikToplam
FROM hrk_uyehesap
WHERE odemedurum = 1 
  AND YEAR(odemeTarih) = " & yil

        ' Reusing dt does not affect the grid, which keeps the table bound to it just above.
        dt = vtb.oku_tabloya(sql)

        If dt.Rows.Count > 0 Then
            Dim uyeToplam As Decimal = Convert.ToDecimal(dt.Rows(0)("YillikToplam"))
            lbltoplamodenen.Text = uyeToplam.ToString("N2") & " ₺"
        End If
    End Sub

End Class
