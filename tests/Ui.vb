Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs each test on the one thread that holds the forms, as the program does, against the
''' database plates_test that tests/run prepares.
''' </summary>
Module Ui
    ReadOnly work As New BlockingCollection(Of Action)
    Public ReadOnly vtb As New Global.Plates.veritabani

    Sub New()
        Global.Plates.My.MySettings.Default("DatabaseName") = "plates_test"
        Dim worker As New Thread(Sub()
                                     For Each item In work.GetConsumingEnumerable()
                                         item()
                                     Next
                                 End Sub)
        worker.IsBackground = True
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
    End Sub

    ''' <summary>Runs body on an empty database, then closes every form it left open.</summary>
    Sub Run(body As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using finished As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             For Each name In {"hrk_uyetakip", "hrk_uyehesap", "tbl_uye"}
                                 vtb.islem("delete from " & name)
                             Next
                             body()
                         Catch ex As Exception
                             failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                         Finally
                             For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                 f.Close()
                             Next
                             finished.Set()
                         End Try
                     End Sub)
            finished.Wait()
        End Using
        failure?.Throw()
    End Sub

    ''' <summary>The program's default form instances.</summary>
    Function Forms() As Global.Plates.My.MyProject.MyForms
        Return Global.Plates.My.MyProject.Forms
    End Function

    ''' <summary>Shows the main window, clicks its menu item and returns the form that opens.</summary>
    Function Open(Of T As Form)(item As ToolStripMenuItem) As T
        Menu.Show()
        item.PerformClick()
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    ''' <summary>The main window, frmplates.</summary>
    Function Menu() As Global.Plates.frmplates
        Return Forms.frmplates
    End Function

    ''' <summary>Does what click does; the modal window it opens goes to answer, then is closed.</summary>
    Sub WithDialog(click As Action, answer As Action(Of Form))
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   answer(dialog)
                                   dialog.Close()
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
    End Sub

    ''' <summary>Does what click does and returns the text of the message box it shows, or "".</summary>
    Function MessageOf(click As Action) As String
        Dim text = ""
        WithDialog(click, Sub(box) text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
        Return text
    End Function

    ''' <summary>Raises a control's protected On... event method, as the user's action does.</summary>
    Sub Raise(control As Control, method As String, args As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ''' <summary>Ticks or unticks a grid's check box as a click on it does.</summary>
    Sub Tick(grid As DataGridView, row As Integer, column As String, value As Boolean)
        grid.Rows(row).Cells(column).Value = value
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(grid.Columns(column).Index, row))
    End Sub

    ''' <summary>Clicks the middle of a grid's cell with the mouse.</summary>
    Sub Click(grid As DataGridView, row As Integer, column As String)
        Dim cell = grid.GetCellDisplayRectangle(grid.Columns(column).Index, row, False)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)
        For Each method In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            Raise(grid, method, args)
        Next
    End Sub

    ''' <summary>The ad of each row whose check box in column is ticked.</summary>
    Function Ticked(grid As DataGridView, column As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) True.Equals(r.Cells(column).Value)).Select(Function(r) CStr(r.Cells("ad").Value)).ToArray()
    End Function

    ''' <summary>The index of the grid's row whose ad is the one given.</summary>
    Function RowOf(grid As DataGridView, ad As String) As Integer
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ad").Value) = ad).Index
    End Function

    Function Table(sql As String) As DataTable
        Return vtb.oku_tabloya(sql)
    End Function
    ''' <summary>Runs SQL whose values @p0, @p1, ... are the values given, in order.</summary>
    Sub Exec(sql As String, ParamArray values As Object())
        Using cmd As New SqlClient.SqlCommand(sql, vtb.bag)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.Connection.Open()
            cmd.ExecuteNonQuery()
            cmd.Connection.Close()
        End Using
    End Sub

    ''' <summary>Adds a member with every field the screen needs, and returns its uye_id.</summary>
    Function Member(ad As String, soyad As String, Optional ucret As Decimal = 1500) As Integer
        Exec("set dateformat dmy insert into tbl_uye(ad,soyad,dogumtarihi,telefon,kayittarihi,odemetarihi,kursucret) values(@p0,@p1,@p2,@p3,@p2,@p2,@p4)",
             ad, soyad, "05.03.1990", "5551234", ucret)
        Return CInt(Table("select max(uye_id) as id from tbl_uye").Rows(0)("id"))
    End Function

    ''' <summary>The grid's rows, as "ad soyad", sorted.</summary>
    Function Names(grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
            Select(Function(r) CStr(r.Cells("ad").Value & " " & r.Cells("soyad").Value)).OrderBy(Function(n) n).ToArray()
    End Function
End Module
