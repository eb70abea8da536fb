Imports System.Data.SqlClient

''' <summary>
''' Runs a command on a panel of fields named kind_type_column (txt_nva_ad: a text box, nvarchar,
''' column ad). The panel is named after its table: pnl_tbl_uye holds the fields of tbl_uye.
''' </summary>
Public Class operator1
    Dim vtb As New veritabani

    ''' <summary>
    ''' "temizle" empties every field of the panel and returns Nothing. "sorgula" lists the rows of
    ''' the panel's table that match every filled field: a date (dat) and an amount (mny) exactly,
    ''' text by its start. id, idalan, ek1 and ek2 are not used by these two commands.
    ''' </summary>
    Public Function komut_calistir(ByVal komut As String, ByVal id As Integer, ByVal idalan As String, ByVal ek1 As String, ByVal ek2 As String, ByVal pnl As Panel) As DataTable
        If komut = "temizle" Then
            For Each cnt As Control In pnl.Controls
                If TypeOf cnt Is TextBoxBase Then cnt.Text = ""
            Next
            Return Nothing
        End If

        Dim kmt As New SqlCommand
        Dim sql As String = "select * from " & pnl.Name.Substring(4) & " where 1=1"
        For Each cnt As Control In pnl.Controls
            If Not TypeOf cnt Is TextBoxBase Then Continue For
            If TypeOf cnt Is MaskedTextBox Then
                If CType(cnt, MaskedTextBox).MaskedTextProvider.AssignedEditPositionCount = 0 Then Continue For
            ElseIf cnt.Text = "" Then
                Continue For
            End If
            Dim parca As String() = cnt.Name.Split({"_"c}, 3)
            Dim kolon As String = parca(2)

            Select Case parca(1)
                Case "dat"
                    sql = sql & " and " & kolon & "=@" & kolon
                    kmt.Parameters.Add("@" & kolon, SqlDbType.Date).Value = Date.ParseExact(cnt.Text, "dd.MM.yyyy", Nothing)
                Case "mny"
                    sql = sql & " and " & kolon & "=@" & kolon
                    kmt.Parameters.Add("@" & kolon, SqlDbType.Money).Value = CDec(cnt.Text)
                Case Else
                    sql = sql & " and " & kolon & " like @" & kolon
                    kmt.Parameters.Add("@" & kolon, SqlDbType.NVarChar).Value = cnt.Text & "%"
            End Select
        Next

        Dim dt As New DataTable
        kmt.CommandText = sql
        kmt.Connection = vtb.bag
        Dim adapter As New SqlDataAdapter(kmt)
        adapter.Fill(dt)
        Return dt
    End Function
End Class
