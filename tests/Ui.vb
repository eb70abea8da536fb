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

    ''' <summary>Does what click does; answers the message box it shows and returns its text.</summary>
    Function MessageOf(click As Action) As String
        Dim text = ""
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                   If box Is Nothing Then Return
                                   text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                   box.Close()
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return text
    End Function

    ''' <summary>Ticks or unticks a grid's check box as a click on it does.</summary>
    Sub Tick(grid As DataGridView, row As Integer, column As String, value As Boolean)
        grid.Rows(row).Cells(column).Value = value
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(column).Index, row)})
    End Sub

    Function Table(sql As String) As DataTable
        Return vtb.oku_tabloya(sql)
    End Function
End Module
