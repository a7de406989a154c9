Imports kzZipSearch

' The tests share the data file beside them and the user's config, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module FormTestHelper

    Public ReadOnly mstrZipFilePath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "KEN_ALL.CSV")

    ' Creates and shows FormMain on this thread, with the UI's synchronization context that the program has.
    Public Function ShowFormMain() As FormMain
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim objForm As New FormMain()
        objForm.Show()
        Application.DoEvents()
        Return objForm
    End Function

    ' Pumps messages until the condition holds, or for 10 seconds at most.
    Public Function WaitUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim dtmLimit As Date = Now.AddSeconds(10)
        Do Until condition() OrElse Now > dtmLimit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ' Runs action; a form that opens modally meanwhile (a dialog or a message box) is handed to
    ' onDialog, then closed if still open. Returns that form, or Nothing when none opened.
    Public Function WithDialog(ByVal action As Action, Optional ByVal onDialog As Action(Of Form) = Nothing) As Form
        Dim objOpenBefore As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Dim objDialog As Form = Nothing
        Dim objTimer As New Timer With {.Interval = 100}
        AddHandler objTimer.Tick, Sub()
                                      objDialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) objOpenBefore.Contains(f) = False AndAlso f.Modal AndAlso f.Visible)
                                      If objDialog Is Nothing Then Return
                                      objTimer.Stop()
                                      Try
                                          If onDialog IsNot Nothing Then onDialog(objDialog)
                                      Finally
                                          If objDialog.Visible Then objDialog.Close()
                                      End Try
                                  End Sub
        objTimer.Start()
        Try
            action()
        Finally
            objTimer.Dispose()
        End Try
        Return objDialog
    End Function

    ' Presses a key in a control, as the user's key stroke raises KeyDown.
    Public Sub PressKey(ByVal objControl As Control, ByVal enmKey As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(objControl, {New KeyEventArgs(enmKey)})
    End Sub

End Module
