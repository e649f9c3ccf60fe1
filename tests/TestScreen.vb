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

End Module
