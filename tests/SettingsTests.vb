Imports Dalrelia.My

''' <summary>
''' My.Settings as two runs of the program see them: the first run saves (as SaveMySettingsOnExit
''' does), the next run's settings object reads the user's configuration file.
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' An import map keeps its element names and grouping choices in My.Settings: what one map
    ''' saves, as its dialog's Save & Close does, the next map of that kind reads back, and a name
    ''' the map was not given is saved as it was stored.
    ''' </summary>
    <Fact>
    Public Sub AnImportMapsSavedNamesAndGroupingAreReadBackByTheNextMap()
        Dim lSettings As MySettings = MySettingsProperty.Settings
        Dim lKept As New Dictionary(Of String, Object)
        For Each lProperty As System.Configuration.SettingsProperty In lSettings.Properties
            lKept(lProperty.Name) = lSettings(lProperty.Name)
        Next
        Try
            lSettings.P6CalendarHolidayDescriptionName = "HolidayName"
            lSettings.P6CalendarHolidayWorkTimeRecordName = "HolidayTime"

            Dim lP6v2 As New cP6v2ImportMap
            Assert.Equal("HolidayName", lP6v2.P6CalendarHolidayName)
            Assert.Equal("HolidayTime", lP6v2.P6CalendarHolidayWorkTimeName)
            lP6v2.P6CalendarDescriptionName = "CalendarName"
            lP6v2.P6CalendarHolidayRecordName = "Exception"
            lP6v2.SaveSettings()
            Assert.Equal("CalendarName", New cP6v2ImportMap().P6CalendarDescriptionName)
            Assert.Equal("Exception", New cP6v2ImportMap().P6CalendarHolidayRecordName)

            Dim lP6v7 As New cP6v7ImportMap
            lP6v7.P6CalendarDescriptionName = "Title"
            lP6v7.P6CalendarHolidayRecordName = "Holiday"
            lP6v7.GroupByActivityIDSubFields1 = True
            lP6v7.GroupByActivityIDSubFields2 = True
            lP6v7.SaveSettings()
            Dim lNextP6v7 As New cP6v7ImportMap
            Assert.Equal("Title", lNextP6v7.P6CalendarDescriptionName)
            Assert.Equal("Holiday", lNextP6v7.P6CalendarHolidayRecordName)
            Assert.Equal("HolidayName", lNextP6v7.P6CalendarHolidayName)
            Assert.Equal("HolidayTime", lNextP6v7.P6CalendarHolidayWorkTimeName)
            Assert.True(lNextP6v7.GroupByActivityIDSubFields1)
            Assert.True(lNextP6v7.GroupByActivityIDSubFields2)

            Dim lP3 As New cP3ImportMap
            lP3.GroupByActivityIDSubFields1 = True
            lP3.GroupByActivityIDSubFields2 = True
            lP3.SaveSettings()
            Dim lNextP3 As New cP3ImportMap
            Assert.True(lNextP3.GroupByActivityIDSubFields1)
            Assert.True(lNextP3.GroupByActivityIDSubFields2)

            Dim lMSP07 As New cMSP07ImportMap
            lMSP07.RelationLagUnitsName = "LagUnits"
            lMSP07.SaveSettings()
            Assert.Equal("LagUnits", New cMSP07ImportMap().RelationLagUnitsName)
        Finally
            For Each lName As String In lKept.Keys
                lSettings(lName) = lKept(lName)
            Next
        End Try
    End Sub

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

    ''' <summary>
    ''' A login saved with the remember option logs the user in at the next start, and the file it
    ''' is kept in does not hold the password as it was typed.
    ''' </summary>
    <Fact>
    Public Sub ARememberedLoginLogsInAtTheNextStartAndItsFileDoesNotHoldThePassword()
        Dim lUsersBefore As colUsersForProject = MainModule.sDalreliaUsers
        Dim lUserBefore As cUserForProject = MainModule.sDalreliaUser
        Dim lUser As New cUserForProject
        lUser.Name = "Ann"
        lUser.Password = "Secret42"
        MainModule.sDalreliaUsers = New colUsersForProject
        MainModule.sDalreliaUsers.Add(lUser)
        Dim lLogin As UserLogin
        lLogin.Name = "Ann"
        lLogin.Password = "Secret42"
        lLogin.RememberMe = True
        Try
            Dim lFile As String = SaveUserLogin(lLogin)
            Assert.NotEqual("", lFile)
            Assert.DoesNotContain("Secret42", File.ReadAllText(lFile))

            MainModule.sDalreliaUser = Nothing
            LoadUserLogin()
            Assert.Same(lUser, MainModule.sDalreliaUser)
            Assert.Equal("Secret42", MainModule.sDalreliaUserPassword)
            Assert.True(MainModule.sDalreliaUserRememberMe)
        Finally
            DeleteUserLogin()
            MainModule.sDalreliaUsers = lUsersBefore
            MainModule.sDalreliaUser = lUserBefore
            MainModule.sDalreliaUserName = ""
            MainModule.sDalreliaUserPassword = ""
            MainModule.sDalreliaUserRememberMe = False
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar layout kept in a settings file (Save Settings of the toolbars dialog) is read
    ''' back by Load Settings. A settings file naming a type the layout never holds, here its list
    ''' ordered by another comparer, is refused with the program's message and the layout is kept.
    ''' </summary>
    <Fact>
    Public Sub AToolbarSettingsFileIsReadBackAndOneNamingAnotherTypeIsRefused()
        Dim lFile As String = Path.Combine(Path.GetTempPath(), "ToolStripSettings-" & Guid.NewGuid().ToString("N") & ".inf")
        Dim lSaved As New cPropertiesToolBars
        lSaved.ToolBars.Add(New cToolBar("tsPrint", New Point(3, 0), False))
        Try
            lSaved.SaveProperties(lFile)
            Dim lRead As New cPropertiesToolBars
            lRead.RestoreProperties(lFile)
            Assert.Equal(New Point(3, 0), lRead.ToolBars.ItemByName("tsPrint").Location)
            Assert.False(lRead.ToolBars.ItemByName("tsPrint").IsVisible)

            Dim lList As Reflection.FieldInfo = GetType(colToolBars).GetField("mToolBars", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            lList.SetValue(lSaved.ToolBars, New SortedList(Of String, cToolBar)(StringComparer.Ordinal))
            lSaved.SaveProperties(lFile)
            Dim lMessages As List(Of String) = AnsweringMessageBoxes(Sub() lRead.RestoreProperties(lFile))
            Assert.StartsWith("Unable to Open Property File:", Assert.Single(lMessages))
            Assert.NotNull(lRead.ToolBars.ItemByName("tsPrint"))
        Finally
            File.Delete(lFile)
        End Try
    End Sub

End Class
