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
    ''' Runs pAction while a timer answers each message box with its first button; returns the
    ''' texts of the boxes.
    ''' </summary>
    Friend Function AnsweringMessageBoxes(ByVal pAction As Action) As List(Of String)
        Dim lMessages As New List(Of String)
        Using lTimer As New System.Windows.Forms.Timer()
            lTimer.Interval = 50
            AddHandler lTimer.Tick,
                Sub()
                    For Each lBox As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm").ToList()
                        lMessages.Add(String.Join(" ", lBox.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(lBox)))))
                        lBox.Controls.OfType(Of Button)().First().PerformClick()
                    Next
                End Sub
            lTimer.Start()
            pAction()
            lTimer.Stop()
        End Using
        Return lMessages
    End Function

End Module
