' Shared by the three parts' tests. Each test runs on a thread of its own, as a program's UI
' thread: the form's default instance, its timers and the modules' waits all live on it. The
' tests take turns, as they share the stand-in board that stubs/board.sh serves.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Module FormThread
    Sub OnFormThread(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(Sub()
                                               Try
                                                   body()
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                           End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        If Not thread.Join(60000) Then Throw New TimeoutException("The form's thread did not end.")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' The lines that the stand-in board received since the last call.
    Function Received() As String
        Dim log = Environment.GetEnvironmentVariable("BOARD_LOG")
        Received = IO.File.ReadAllText(log)
        IO.File.WriteAllText(log, "")
    End Function

    ' Sets the stand-in's input line levels and A/D reading, as its user would.
    Sub SetInputs(ByVal text As String)
        IO.File.WriteAllText(Environment.GetEnvironmentVariable("BOARD_INPUTS"), text)
    End Sub

    ' Raises a mouse click (or double-click) on a control, as a user's would.
    Sub Click(ByVal control As Control, Optional ByVal handler As String = "OnMouseClick")
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
    End Sub

    ' Runs action, pressing OK on each message box that it shows; gives back their texts.
    Function MessagesDuring(ByVal action As Action) As String
        Dim shown = ""
        Dim presser As New Timer With {.Interval = 20}
        AddHandler presser.Tick, Sub()
                                     For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                         shown &= box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box) & "|"
                                         CType(box.Controls(0), Button).PerformClick()
                                     Next
                                 End Sub
        presser.Start()
        action()
        presser.Stop()
        Return shown
    End Function
End Module
