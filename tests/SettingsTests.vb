Imports Dalrelia.My

''' <summary>
''' My.Settings as two runs of the program see them: the first run saves (as SaveMySettingsOnExit
''' does), the next run's settings object reads the user's configuration file.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub ASavedSettingAndTheSettingsLeftAtTheirDefaultsAreReadBackByTheNextRun()
        ' An instance of its own, so that settings other tests changed in memory are not saved with it.
        Dim lSettings As New MySettings()
        Dim lOldSize As Size = lSettings.DalreLiaProjectMainFormSize
        Dim lBorderColor As Color = lSettings.BandNoteDefaultBorderColor
        Try
            lSettings.DalreLiaProjectMainFormSize = New Size(1234, 567)
            lSettings.Save()

            Dim lNextRun As New MySettings()
            Assert.Equal(New Size(1234, 567), lNextRun.DalreLiaProjectMainFormSize)
            ' A colour never set in this run keeps its value instead of coming back empty.
            Assert.Equal(lBorderColor.ToArgb(), lNextRun.BandNoteDefaultBorderColor.ToArgb())
        Finally
            lSettings.DalreLiaProjectMainFormSize = lOldSize
            lSettings.Save()
        End Try
    End Sub

End Class
