Imports System.Reflection

' The tests share the program's module state and data file, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program's folder and data file, its default forms, and a way to
''' answer the modal dialogs that a menu or button opens.
''' </summary>
Friend Module Helpers
    Friend ReadOnly DataFile As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "pinguard.fil")

    Friend ReadOnly Property Forms As WindowsApplication1.My.MyProject.MyForms
        Get
            Return WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>One 66-character record of pinguard.fil.</summary>
    Friend Function Record(icon As String, name As String, pin As String) As String
        Return "  " & icon.PadRight(40) & name.PadRight(20) & pin
    End Function

    ''' <summary>Raises a control's Click, as a mouse click on it does.</summary>
    Friend Sub ClickOn(target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>The text of a message box (Mono's MessageBoxForm keeps it in a private field).</summary>
    Friend Function MessageText(box As Form) As String
        Return box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
    End Function

    ''' <summary>
    ''' Runs action and hands each modal dialog that it opens, in turn, to the next answer. A dialog
    ''' beyond the answers, or an answer that fails, closes that dialog and fails the test, so that
    ''' nothing is left waiting; an answer that no dialog took fails it too.
    ''' </summary>
    Friend Sub Answer(action As Action, ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New List(Of Form)
        Dim fault As Exception = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                answered.RemoveAll(Function(f) Not f.Visible)
                Dim shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f))
                If shown Is Nothing Then Exit Sub
                answered.Add(shown)
                Dim reply = If(pending.Count > 0, pending.Dequeue(), Nothing)
                shown.BeginInvoke(New Action(
                    Sub()
                        Try
                            If reply Is Nothing Then Throw New Xunit.Sdk.XunitException("Unexpected dialog: " & shown.GetType().Name & " " & shown.Text)
                            reply(shown)
                        Catch ex As Exception
                            If fault Is Nothing Then fault = ex
                            shown.Close()
                        End Try
                    End Sub))
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        If fault IsNot Nothing Then Throw New Xunit.Sdk.XunitException(fault.ToString())
        Assert.True(pending.Count = 0, pending.Count & " dialog(s) never shown")
    End Sub
End Module
