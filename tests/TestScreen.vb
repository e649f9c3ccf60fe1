''' <summary>
''' Tests that build projects without the main window: the main window sets the screen DPI when
''' it loads, and the classes size everything from it.
''' </summary>
Friend Module TestScreen

    Friend Sub SetScreenDpiWhenUnset()
        If MainModule.sPixelsXPerInch = 0 Then
            MainModule.sPixelsXPerInch = 96
            MainModule.sPixelsXPerPoint = 96 / 72.0F
        End If
        If MainModule.sPixelsYPerInch = 0 Then
            MainModule.sPixelsYPerInch = 96
            MainModule.sPixelsYPerPoint = 96 / 72.0F
        End If
    End Sub

    ''' <summary>
    ''' Runs pAction while a timer answers each message box it shows with its button pAnswer, or
    ''' without one its first button (OK, Yes); returns the texts of the boxes.
    ''' </summary>
    Friend Function AnsweringMessageBoxes(ByVal pAction As Action, Optional ByVal pAnswer As String = Nothing) As List(Of String)
        Dim lMessages As New List(Of String)
        Dim lAnswered As New HashSet(Of Form)
        Using lTimer As New System.Windows.Forms.Timer()
            lTimer.Interval = 50
            AddHandler lTimer.Tick,
                Sub()
                    For Each lForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If lForm.GetType().Name <> "MessageBoxForm" OrElse Not lForm.Visible OrElse lAnswered.Contains(lForm) Then Continue For
                        lAnswered.Add(lForm)
                        Dim lText As Reflection.FieldInfo = lForm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        lMessages.Add(If(lText Is Nothing, lForm.Text, CStr(lText.GetValue(lForm))))
                        lForm.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).First(Function(b) pAnswer Is Nothing OrElse b.Text.Replace("&", "") = pAnswer).PerformClick()
                    Next
                End Sub
            lTimer.Start()
            pAction()
            lTimer.Stop()
        End Using
        Return lMessages
    End Function

End Module
