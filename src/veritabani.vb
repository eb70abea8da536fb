' Creates SQL Server connections and runs text commands over them, plus two small input helpers
' for forms. bag builds its connection from application settings, and bag1 uses a fixed connection
' string. oku_tabloya, oku_tabloya1 and islem each open a new connection per call, and the Using
' block disposes it when the call ends.
Imports System.Data.SqlClient

Public Class veritabani
    Public Function bag() As SqlConnection
        Dim server As String = My.Settings.ServerName
        Dim database As String = My.Settings.DatabaseName
        Dim user As String = My.Settings.DbUser
        Dim password As String = My.Settings.DbPassword

        ' A connection timeout of 5 makes Open fail after five seconds if the server does not
        ' answer.
        Dim connectionString As String = $"server={server};database={database};uid={user};pwd={password};connection timeout=5"
        Dim baglanti As New SqlConnection(connectionString)
        Return baglanti

    End Function
    Public Function bag1() As SqlConnection

        Dim baglanti1 As New SqlConnection("server=203.0.113.10;database=onmuhasebe;uid=DB_USER;pwd=DB_PASSWORD")


        Return baglanti1

    End Function
    ''' <summary>
    ''' Fill loads the first result set into a new table; a query that matches no rows still returns
    ''' an empty, non-null table.
    ''' </summary>
    Public Function oku_tabloya(ByVal komut As String) As DataTable
        Dim tbl As New DataTable
        Using baglanti As SqlConnection = bag()
            Dim adapter As New SqlDataAdapter(komut, baglanti)

            baglanti.Open()
            adapter.Fill(tbl)
            baglanti.Close()
        End Using
        Return tbl
    End Function
    Public Function oku_tabloya1(ByVal komut As String) As DataTable
        Dim tbl As New DataTable
        Using baglanti1 As SqlConnection = bag1()
            Dim adapter As New SqlDataAdapter(komut, baglanti1)

            baglanti1.Open()
            adapter.Fill(tbl)
            baglanti1.Close()
        End Using
        Return tbl
    End Function
    ''' <summary>
    ''' Runs the command with ExecuteNonQuery and returns the command text it was given, not the
    ''' count of affected rows.
    ''' </summary>
    Public Function islem(ByVal komut As String) As String
        Using baglanti As SqlConnection = bag()
            baglanti.Open()
            Using command As New SqlCommand(komut, baglanti)
                command.ExecuteNonQuery()
                baglanti.Close()
            End Using
        End Using

        Return komut
    End Function
    ''' <summary>
    ''' Only Enter is caught: it is marked handled so the key is not processed further, and focus
    ''' moves to cnt.
    ''' </summary>
    Public Sub altagecir(ByVal cnt As Control, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim keyValue As Integer = Convert.ToInt32(e.KeyChar)

        If keyValue = Keys.Enter Then
            e.Handled = True
            cnt.Focus()
        End If
    End Sub
    ''' <summary>
    ''' A 9-character text gets a leading "0" to become 10 characters; any other length is left
    ''' unchanged.
    ''' </summary>
    Public Sub tarihduzelt(ByVal cnt As Control)
        If cnt.Text.Length = 9 Then
            cnt.Text = "0" & cnt.Text
        End If
    End Sub
End Class
