Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Management
Imports System.Security.Cryptography

''' <summary>
''' Module-level state and helpers shared by the whole program. It holds global settings and time
''' constants, the startup routine, unit and date conversion, pen and padlock drawing, and log
''' files. It also holds binary save/load helpers for arrays, fonts, printer settings and versions,
''' plus band lookup, the saved user login, per-form dialog layout files and search-selection files.
''' Each binary Save/Load pair here writes and reads its fields in the same fixed order. The records
''' carry no field names, so changing one side without the other corrupts every later read.
''' </summary>
Module MainModule

#If DEBUG Then
    ''' <summary>
    ''' Gate for optional log output. Code here writes to LogFileName only when the level is above a
    ''' threshold: above 0 for font warnings, above 2 for record errors, above 6 for routine success
    ''' messages.
    ''' </summary>
    Public DebugLevel1 As Integer = 0 ' specifies levels of debug listing =0 for none, 1 for first level auditing...
    Public DebugCriticalPath As Boolean = False
#End If


    ''' <summary>
    ''' Fixed calendar facts that no project can redefine, unlike the fields below.
    ''' </summary>
    Public Const conHoursPerDay As Integer = 24
    Public Const conMinutesPerHour As Integer = 60
    Public Const conSecondsPerMinute As Integer = 60
    Public Const conDaysPerWeek As Integer = 7
    Public Const conDaysPerWorkWeek As Integer = 5
    Public Const conDefaultCalID As Integer = 0

    Public conSecondsPerDay As Integer = 86400 ' DO NOT DECLARE AS CONSTANTS - Change with project changes
    Public conMinutesPerDay As Integer = 1440
    ''' <summary>
    ''' Work-day length in seconds. With the default 480 work minutes this is 480 × 60 = 28800,
    ''' eight hours.
    ''' </summary>
    Public conWorkSecondsPerDay As Integer = 28800
    Public conWorkMinutesPerDay As Integer = 480
    ''' <summary>
    ''' These four are computed once, when the module is initialised, from the default 480: 2400 for
    ''' a 5-day week, 3360 for 7 days, 14400 for 30 days and 175200 for 365 days. Reassigning
    ''' conWorkMinutesPerDay later does not update them, so they must be recomputed with it.
    ''' </summary>
    Public conWorkMinutesPerWeek5d As Long = conWorkMinutesPerDay * 5
    Public conWorkMinutesPerWeek7d As Long = conWorkMinutesPerDay * 7
    Public conWorkMinutesPerMonth As Long = conWorkMinutesPerDay * 30
    Public conWorkMinutesPerYear As Long = conWorkMinutesPerDay * 365
    ''' <summary>
    ''' Kept alongside conWorkMinutesPerDay. Eight hours matches the 480-minute default, so the two
    ''' have to be changed together.
    ''' </summary>
    Public conWorkHoursPerDay As Integer = 8

    Public DefaultHolidays As New colHolidays  ' DO NOT DECLARE AS CONSTANT

    Public sDalreliaUsers As New colUsersForProject ' DO NOT declare as constant, will change on StartUp

    Public Projects As New colDalreliaProjects ' DO NOT declare as constant, will change on StartUp

    ''' <summary>
    ''' Filter strings use the FileDialog format of description|pattern pairs. Each odd segment is
    ''' the text shown to the user and the segment after it is the wildcard applied.
    ''' </summary>
    Public sDalreliaProjectFileFilters As String = "Dalrelia Database (*.cdb)|*.cdb|All Files (*.*)|*.*" ' DO NOT DECLARE AS CONSTANT
    Public sDalreliaDataBaseFileFilters As String = "Dalrelia DataBase (*.cdb)|*.cdb|All Files (*.*)|*.*" ' DO NOT declare as constant may change on resource loading

    Public sDalreliaProjectDataFileDefaultExtension As String = "cdb" ' DO NOT declare as constant may change on resource loading
    Public sDalreliaTextFileDefaultExtension As String = "txt"
    Public sDalreliaTextFileFilters As String = "Text Files (*.txt)|*.txt|P3 XML Files (*.xml)|*.xml|All Files (*.*)|*.*" ' DO NOT declare this as constant
    Public sDalreliaCSVFileDefaultExtension As String = "txt"
    Public sDalreliaCSVFilefilters As String = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*" ' DO NOT declare this as constant
    Public sDalreliaXLMFileDefaultExtension As String = "xlm"
    Public sDalreliaXLMFileFilters As String = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*" ' DO NOT declare this as constant
    Public sDalreliaDbfFileDefaultExtension As String = "dbf"
    Public sDalreliaDbfFileFilters As String = "dBase DBF Files (*.dbf)|*.dbf|All Files (*.*)|*.*" ' DO NOT DECLARE AS CONSTANT

    ''' <summary>
    ''' Set by CreateLogFile once the log file has been created; empty until then.
    ''' </summary>
    Public sLogFilepath As String = ""
    ''' <summary>
    ''' Set by CreateCriticalPathLogFile. The CriticalPathLogMessage routines append to this path,
    ''' so it must be set before they are called.
    ''' </summary>
    Public sCriticalLogFilepath As String = ""

    ''' <summary>
    ''' The current project. The search-selection save routines build their proposed file name from
    ''' its Name, so it must be set before they run.
    ''' </summary>
    Public CasProj As cDalreliaProject
    ''' <summary>
    ''' Set by LoginOK to the matched user, or Nothing when the last check failed.
    ''' </summary>
    Public sDalreliaUser As cUserForProject = Nothing
    ''' <summary>
    ''' Name, password and remember flag of the logged-in user. LoadUserLogin fills them after a
    ''' successful check and clears them when no valid login is found.
    ''' </summary>
    Public sDalreliaUserName As String
    Public sDalreliaUserPassword As String
    Public sDalreliaUserRememberMe As Boolean

    ''' <summary>
    ''' Project path taken from the first command-line argument in main; left unset when no argument
    ''' is given.
    ''' </summary>
    Public OpenFileName As String
    ''' <summary>
    ''' The main form, created in main. LoadUserLogin updates its login menu text only when this is
    ''' set.
    ''' </summary>
    Public ofMain As frmMain

    'Printing Parameters
    Public sPrinting As Boolean
    Public sPrintRowMode As DalreliaGeneral.ePrintRowMode = DalreliaGeneral.ePrintRowMode.VisibleRows
    Public sPrintPageNumber As Integer = 1
    Public sBatchPrinting As Boolean
    Public sPrintPageFirstRow As Integer
    Public sPrintPageLastRow As Integer

    Public RegistrationOK As Boolean = False
    Public DalreliaMaximumActivities As Integer = 100 ' base version limits
    Public DalreliaTrialExpirationDate As Date = #8/31/2010#
    ''' <summary>
    ''' Printer and display resolutions. InchesToUnits and UnitsToInches use only sPixelsXPerInch,
    ''' so pixel conversions follow the horizontal resolution.
    ''' </summary>
    Public sPixelsXPerInch As Single
    Public sPixelsYPerInch As Single
    Public sPixelsXPerInchDisplay As Single
    Public sPixelsYPerInchDisplay As Single
    Public sPixelsXPerPoint As Single
    Public sPixelsYPerPoint As Single

    Friend bValidLicense As Boolean = False
    Friend bValidEval As Boolean = False
    Friend bConcurrentUser As Boolean = False
    Friend MaxLeaseDays As Integer = 0
    Friend ServerDateTime As Date = #12:00:00 AM#
    Friend ServerStatusCheckTimeout As Boolean = False
    Friend bLostComm As Boolean = False
    Friend LastCheckTime As Date = #12:00:00 AM#
    Friend DalreliaLic As AuthenticatedLicense
    Friend ServerCheckInterval As Integer


    Public curMoveText As System.Windows.Forms.Cursor
    Public curMoveTask As System.Windows.Forms.Cursor
    Public curMoveTaskHorz As System.Windows.Forms.Cursor
    Public curMoveTaskVert As System.Windows.Forms.Cursor
    Public curMoveTaskLocked As System.Windows.Forms.Cursor
    Public curMoveBand As System.Windows.Forms.Cursor
    Public curMoveBandHorz As System.Windows.Forms.Cursor
    Public curMoveBandVert As System.Windows.Forms.Cursor
    Public curMoveBandLocked As System.Windows.Forms.Cursor

    ' declarations for copy paste commands
    Public mCopiedTasks As colTasks
    ''' <summary>
    ''' Clipboard state for copy and paste, kept at module level so it outlives the form the items
    ''' were copied from.
    ''' </summary>
    Public mCopiedBand As cBand
    Public mCopiedBands As colBands
    Public mCopiedTextBox As cTextBox
    Public mCopiedLinks As cCopiedLinksList ' Added to support cut and paste of activities
    Public mCopiedPrintZone As cPrintZone

    Public sFeatureMultipleCalendars As Boolean ' This is set outside the form as FeatureCalendarsEnableMultiple
    ''' <summary>
    ''' Like sFeatureMultipleCalendars, read from My.Settings by SetUserSettingsFromSaved at startup
    ''' and written back by SaveUserSettings after the main form closes.
    ''' </summary>
    Public sFeatureResoursesEnabled As Boolean

    Public sDebugShowActivitySelectionArea As Boolean

    Public sLinksIntegrityCircularCheck As New colRelationshipsIntegrityCheck()
    Public sLinkIntegrityCircularCheckDuplicateCount As Integer ' count index to keep building list even if a job is already in the list
    Public sCumulativeSuccessorsLoopChecked As New colIDs() ' list of activityIds were loops have already been checked

    Public sChangeSubBandErrorIgnore As Boolean = False ' disable error checking while doing a reorder

    ''' <summary>
    ''' Set by CheckForVersionPriorTo030210005 according to the version it is given.
    ''' </summary>
    Public upNeedToUpgradeTransparency As Boolean = False
    Public sMaxUsersExceeded As Boolean = False

    Public sDalreliaProcessNameInvalid As Boolean = False

    ''' <summary>
    ''' Reassigned on every log call. Each call opens, writes and closes the writer, so it holds no
    ''' open file between successful calls.
    ''' </summary>
    Public LogFile As System.IO.StreamWriter
    ''' <summary>
    ''' Path that code in this module passes to LogMessage when DebugLevel1 is high enough; it must
    ''' be set before such messages can land anywhere.
    ''' </summary>
    Public LogFileName As String
    Public CriticalPathLogFile As System.IO.StreamWriter
    Public CriticalPathLogFileName As String
    Public DalreliaInstances As Integer
    ''' <summary>
    ''' Bounds of the whole display area. LoadDialogSettings restores a window's saved position and
    ''' size only when the window fits inside them.
    ''' </summary>
    Public overallDisplayBounds As Rectangle


    ''' <summary>
    ''' Font family names that already failed in LoadFont. The list lives for the whole process, so
    ''' each bad name is reported in a message box only once per run, across every project loaded.
    ''' </summary>
    Private tBadFonts As New ArrayList

    ''' <summary>
    ''' Startup entry point. It stops when sMaxUsersExceeded is already set. Otherwise it records a
    ''' project path from the command line, migrates saved settings once after an install, and
    ''' copies feature flags from My.Settings into module fields. It then runs the main form until
    ''' it closes and finally copies the flags back.
    ''' </summary>
    Public Sub main(ByVal args() As String)

        ' Checked before anything else runs, so nothing is created, shown or saved when the limit
        ' is already exceeded.
        If sMaxUsersExceeded Then
            MsgBox("Closing due to maximum users exceeds license agreement.", MsgBoxStyle.Information)
            Application.Exit()
            Exit Sub
        End If


        ' Only the first argument is used; any further arguments are ignored.
        If Not args Is Nothing And args.Length > 0 Then
            OpenFileName = args(0)
        End If

        ' ApplicationSettingsBase.Upgrade copies user settings from the previously installed
        ' version. The flag is cleared straight after, so the copy happens once rather than on
        ' every start.
        If My.Settings.DalreliaProjectUpgradeSettings Then
            My.Settings.Upgrade()
            My.Settings.DalreliaProjectUpgradeSettings = False
        End If

        My.Settings.DalreliaLastVersionRun = My.Application.Info.Version

        ' Runs before frmMain is created, so the feature flags hold their saved values from the
        ' moment the form exists.
        SetUserSettingsFromSaved()

        Application.EnableVisualStyles()
        ofMain = New frmMain()
        ' Application.Run blocks until the main form closes; only then are the flags written back
        ' to My.Settings.
        Application.Run(ofMain)

        SaveUserSettings()

    End Sub

    ''' <summary>
    ''' Strips the text after the last dot, dot included: 'plan.v2.cdb' gives 'plan.v2'. A name
    ''' without a dot comes back unchanged, and '.cdb' gives an empty string.
    ''' </summary>
    Public Function RemoveFileNameExtension(pFileName As String) As String
        Dim tPos As Integer
        tPos = InStrRev(pFileName, ".")
        If tPos > 0 Then
            RemoveFileNameExtension = Mid(pFileName, 1, tPos - 1)
        Else
            RemoveFileNameExtension = pFileName
        End If
    End Function

    ''' <summary>
    ''' Sets or clears upNeedToUpgradeTransparency from a file's version. With no version passed,
    ''' the flag is set. For 3.2.100 the low 16 bits of the revision decide: MinorRevision 4 sets
    ''' the flag, 5 or more clears it. Any other version leaves the flag as it was, so a value from
    ''' an earlier call survives.
    ''' </summary>
    Public Sub CheckForVersionPriorTo030210005(Optional pVersion As Version = Nothing)

        If pVersion Is Nothing Then
            upNeedToUpgradeTransparency = True
            Exit Sub
        End If

        With pVersion

            If .Major = 3 Then
                If .Minor = 2 Then
                    If .Build = 100 Then
                        If .MinorRevision < 5 Then
                            upNeedToUpgradeTransparency = True
                        Else
                            upNeedToUpgradeTransparency = False
                        End If
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Copies the feature and debug flags from My.Settings into the module fields. It also makes
    ''' sure the program's folder under My Documents exists, since logs and saved files are later
    ''' placed there.
    ''' </summary>
    Public Sub SetUserSettingsFromSaved()
        Dim tSettings As My.MySettings
        tSettings = My.Settings
        With tSettings

            sFeatureMultipleCalendars = .FeatureCalendarsEnableMultiple
            sFeatureResoursesEnabled = .FeatureResourcesEnable

            sDebugShowActivitySelectionArea = .DebugShowActivitySelectionArea
            ' The program's folder (autosave, logs) was made by the installer; a new user has none.
            My.Computer.FileSystem.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & .DalreliaProjectDefaultDirectory)
        End With
    End Sub

    ''' <summary>
    ''' Inverse of SetUserSettingsFromSaved for the three flags. It assigns the values to
    ''' My.Settings but does not call Save itself.
    ''' </summary>
    Public Sub SaveUserSettings()
        Dim tSettings As My.MySettings
        tSettings = My.Settings
        With tSettings
            .FeatureCalendarsEnableMultiple = sFeatureMultipleCalendars
            .FeatureResourcesEnable = sFeatureResoursesEnabled
            .DebugShowActivitySelectionArea = sDebugShowActivitySelectionArea
        End With
    End Sub

    ''' <summary>
    ''' The default Date, which the time-only literal #12:00:00 AM# denotes, and Date.MaxValue both
    ''' mean no date and print as an empty string. Other dates print as two-digit month, day and
    ''' year, and the time of day is dropped.
    ''' </summary>
    Public Function DateToText(pDate As Date) As String
        If pDate = #12:00:00 AM# Then
            DateToText = ""
        ElseIf pDate = Date.MaxValue Then
            DateToText = ""
        Else
            DateToText = Format(pDate, "MM/dd/yy")
        End If
    End Function

    ''' <summary>
    ''' Inverse of DateToText. Empty or unparseable text gives the default Date, which DateToText
    ''' prints as empty again. Parsing goes through IsDate and CDate, so it follows the current
    ''' culture's date order.
    ''' </summary>
    Public Function TextToDate(pText As String) As Date
        If pText = "" Then
            TextToDate = #12:00:00 AM#
        ElseIf Not IsDate(pText) Then
            TextToDate = #12:00:00 AM#
        Else
            TextToDate = CDate(pText)
        End If
    End Function

    ''' <summary>
    ''' Builds a new pen. Any style other than Solid becomes Custom with the given pattern, so Dash,
    ''' Dot and the like take their look from pDashPattern, not from the named style. The caller
    ''' owns the returned pen and must dispose it.
    ''' </summary>
    Public Function CreatePen(pColor As Color, pWidth As Single, pDashStyle As DashStyle, pDashPattern As Single()) As Drawing.Pen
        Dim tPen As New Pen(pColor, pWidth)
        If pDashStyle = Drawing2D.DashStyle.Solid Then
            tPen.DashStyle = Drawing2D.DashStyle.Solid
        Else
            tPen.DashStyle = DashStyle.Custom
            tPen.DashPattern = pDashPattern
        End If
        CreatePen = tPen
    End Function

    ''' <summary>
    ''' Same style mapping as CreatePen, applied to an existing pen so it can be reused instead of
    ''' creating a new one.
    ''' </summary>
    Public Sub UpdatePen(ByRef pPen As Pen, pColor As Color, pWidth As Single, pDashStyle As DashStyle, pDashPattern As Single())
        pPen.Color = pColor
        pPen.Width = pWidth
        If pDashStyle = DashStyle.Solid Then
            pPen.DashStyle = DashStyle.Solid
        Else
            pPen.DashStyle = DashStyle.Custom
            pPen.DashPattern = pDashPattern
        End If
    End Sub

    ''' <summary>
    ''' Draws a padlock in pRect. An ellipse one offset wide and two tall, starting one offset above
    ''' the rectangle, forms the shackle. The body is then filled and outlined over the ellipse's
    ''' lower half, which is why the ellipse is drawn first. A short vertical line marks the
    ''' keyhole. Example: offset 6 at rect (10,20) gives an ellipse at (10,14) sized 6×12, and a
    ''' line at x 13 from y 23 to 26.
    ''' </summary>
    Public Sub DrawFrozenLock(pG As Graphics, pPen As Pen, pBrush As SolidBrush, pRect As Rectangle, _
                              pTaskBarOffsetPixels As Single, pTaskBarOffset2XPixels As Single, pTaskBarOffsetHalfPixels As Single)

        pG.DrawEllipse(pPen, pRect.X, pRect.Y - pTaskBarOffsetPixels, pTaskBarOffsetPixels, pTaskBarOffset2XPixels)
        pG.FillRectangle(pBrush, pRect)
        pG.DrawRectangle(pPen, pRect)
        pG.DrawLine(pPen, pRect.X + pTaskBarOffsetHalfPixels, pRect.Y + pTaskBarOffsetHalfPixels, _
                    pRect.X + pTaskBarOffsetHalfPixels, pRect.Y + pTaskBarOffsetPixels)

    End Sub

    ''' <summary>
    ''' Draws the same padlock shape as DrawFrozenLock; the two differ only by the pen and brush the
    ''' caller passes.
    ''' </summary>
    Public Sub DrawRestrictedLock(pG As Graphics, pPen As Pen, pBrush As SolidBrush, pRect As Rectangle, _
                              pTaskBarOffsetPixels As Single, pTaskBarOffset2XPixels As Single, pTaskBarOffsetHalfPixels As Single)

        pG.DrawEllipse(pPen, pRect.X, pRect.Y - pTaskBarOffsetPixels, pTaskBarOffsetPixels, pTaskBarOffset2XPixels)
        pG.FillRectangle(pBrush, pRect)
        pG.DrawRectangle(pPen, pRect)
        pG.DrawLine(pPen, pRect.X + pTaskBarOffsetHalfPixels, pRect.Y + pTaskBarOffsetHalfPixels, _
                    pRect.X + pTaskBarOffsetHalfPixels, pRect.Y + pTaskBarOffsetPixels)

    End Sub

    ''' <summary>
    ''' Converts inches into the unit chosen by pUnits: millimetres at 25.4 per inch, or pixels at
    ''' sPixelsXPerInch. For example, 2 inches gives 50.8 mm, or 192 pixels when sPixelsXPerInch is
    ''' 96. A unit value outside the three cases returns 0, the function's default.
    ''' </summary>
    Public Function InchesToUnits(pUnits As Integer, pInches As Single) As Single
        Select Case pUnits
            Case DisplayUnitsType.Inches
                InchesToUnits = pInches
            Case DisplayUnitsType.Millimeters
                InchesToUnits = CSng(pInches * 25.4)
            Case DisplayUnitsType.Pixels
                InchesToUnits = CSng(pInches * sPixelsXPerInch)
        End Select
    End Function

    ''' <summary>
    ''' Inverse of InchesToUnits: 50.8 mm gives 2 inches. Pixels give 0 while sPixelsXPerInch is not
    ''' above zero, which avoids dividing by zero. Unknown units also give 0.
    ''' </summary>
    Public Function UnitsToInches(pFromUnits As Integer, pNumber As Single) As Single
        Select Case pFromUnits
            Case DisplayUnitsType.Inches
                UnitsToInches = pNumber
            Case DisplayUnitsType.Millimeters
                UnitsToInches = CSng(pNumber / 25.4)
            Case DisplayUnitsType.Pixels
                If sPixelsXPerInch > 0 Then
                    UnitsToInches = CSng(pNumber / sPixelsXPerInch)
                Else
                    UnitsToInches = 0
                End If
        End Select
    End Function

    ''' <summary>
    ''' Returns the project name up to its first dot. tStart holds the dot's position as text, and
    ''' tASCII counts the characters from that dot to the end. For 'Plan.v2.cdb' (length 11, dot at
    ''' 5), tASCII is 7 and the first 4 characters, 'Plan', are kept. RemoveFileNameExtension cuts
    ''' at the last dot, but this cuts at the first. A name without a dot is returned whole.
    ''' </summary>
    Public Function GetFileNameFromProjectName(pProject As cDalreliaProject) As String
        Dim tASCII As Integer
        Dim tStart As String, tLength As Integer
        tLength = pProject.Name.Length
        tStart = CStr(InStr(pProject.Name, "."))
        If CDbl(tStart) > 0 Then
            tASCII = CInt(tLength - CDbl(tStart) + 1)
            GetFileNameFromProjectName = Mid(pProject.Name, 1, tLength - tASCII)
        Else
            GetFileNameFromProjectName = pProject.Name
        End If
    End Function

    ''' <summary>
    ''' Checks the two entered numbers against this machine. The site number must equal the C:
    ''' volume serial from GetHD0SerialNumber. The registration number must equal that serial
    ''' bitwise-Or'd with mCode, so every bit set in mCode must also be set in a valid registration
    ''' number. A mismatch shows a message, giving the entered registration number in hex, and
    ''' returns False. The call also stores the serial in My.Settings.
    ''' </summary>
    Public Function ValidRegistration(pSiteNumber As Integer, pRegNumber As Integer) As Boolean
        Const mCode As Integer = 212191966
        Dim tHD0 As Integer, tString As String, tInversion As Integer
        tHD0 = GetHD0SerialNumber()
        If tHD0 <> pSiteNumber Then
            MsgBox("Invalid Site Number, Please Contact PelvaVan, Inc.", MsgBoxStyle.Information)
            Return False
        End If
        Dim tSiteHex As String = Format(pSiteNumber, "X")
        tInversion = tHD0 Or mCode
        tString = Format(pRegNumber, "X")
        If tInversion <> pRegNumber Then
            MsgBox("Invalid Registration Number: " + tString + " - Please Contact PelvaVan, Inc.", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads the C: volume serial through WMI's Win32_LogicalDisk, where it arrives as a hex
    ''' string. Convert.ToInt32 with base 16 reads eight hex digits as a two's-complement Int32, so
    ''' a serial starting with 8 to F comes back negative, and 'FFFFFFFF' comes back as -1. The
    ''' result is stored in My.Settings.DalreLiaSiteNumber, or 0 when no C: drive is listed. A WMI
    ''' error shows a message and returns 0 without touching the setting.
    ''' </summary>
    Public Function GetHD0SerialNumber() As Integer

        Dim DriveLetter As String
        Dim tHexValue As String
        Dim tSerialNumber As Integer
        tHexValue = ""
        Dim tHD0Found As Boolean = False

        Try
            ' Use Win32_LogicalDisk to get the information for the C: drive.
            Dim queryCollection As ManagementObjectCollection
            Dim moItem As ManagementObject
            Dim searcher As New ManagementObjectSearcher("root\CIMV2", _
                "SELECT * FROM Win32_LogicalDisk")
            queryCollection = searcher.Get()
            For Each moItem In queryCollection
                DriveLetter = CStr(moItem("DeviceID"))
                If DriveLetter = "C:" Then
                    tHexValue = CStr(moItem("VolumeSerialNumber"))
                    tHD0Found = True
                End If
            Next moItem
        Catch err As ManagementException
            MessageBox.Show("An error occurred while querying for WMI data: " & err.Message)
            Return Nothing
        End Try
        ' Without a C: entry the setting is reset to 0 rather than keeping a value from an earlier
        ' run.
        If tHD0Found Then
            tSerialNumber = Convert.ToInt32(tHexValue, 16)
            My.Settings.DalreLiaSiteNumber = tSerialNumber
        Else
            My.Settings.DalreLiaSiteNumber = 0
        End If
        Return My.Settings.DalreLiaSiteNumber
    End Function


    ''' <summary>
    ''' Creates or recreates the critical-path log. The folder is the last project file path if one
    ''' is saved; otherwise it is the default project path, which is first set to the program's My
    ''' Documents folder (and saved) when empty. An existing file of that name is deleted, a
    ''' timestamp header is written, and the file is closed. The path is returned even if creation
    ''' failed, but sCriticalLogFilepath is updated only on success.
    ''' </summary>
    Public Function CreateCriticalPathLogFile(pFilename As String) As String
        Dim tPath As String
        Dim tFileName As String

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            tPath = My.Settings.DalreLiaProjectLastFilePath
            tFileName = tPath & "\" & pFilename
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = tPath
                tFileName = tPath & "\" & pFilename
            Else
                tPath = My.Settings.DalreliaProjectDefaultPath
                tFileName = tPath & "\" & pFilename
            End If
        End If

        If My.Computer.FileSystem.FileExists(tFileName) Then
            IO.File.Delete(tFileName)
        End If

        Try
            ' The stream is closed straight after the header so no handle stays open; each later
            ' message reopens the file to append.
            CriticalPathLogFile = IO.File.CreateText(tFileName)
            sCriticalLogFilepath = tFileName
            CriticalPathLogFile.WriteLine("Critical Path Log File Created:{0}", Date.Now)
            CriticalPathLogFile.Flush()
            CriticalPathLogFile.Close()
        Catch ex As Exception
            Debug.Print("Error - Cannot Create CriticalPath Log File: {0}", ex.Message)
        End Try
        Return tFileName
    End Function

    ''' <summary>
    ''' Same folder choice and recreate-then-close steps as CreateCriticalPathLogFile, for the
    ''' general log; on success the path goes to sLogFilepath. Code in this module logs to
    ''' LogFileName rather than sLogFilepath, so that field must be given the returned path for
    ''' messages to land here.
    ''' </summary>
    Public Function CreateLogFile(pFilename As String) As String
        Dim tPath As String
        Dim tFileName As String

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            tPath = My.Settings.DalreLiaProjectLastFilePath
            tFileName = tPath & "\" & pFilename
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = tPath
                tFileName = tPath & "\" & pFilename
            Else
                tPath = My.Settings.DalreliaProjectDefaultPath
                tFileName = tPath & "\" & pFilename
            End If
        End If

        If My.Computer.FileSystem.FileExists(tFileName) Then
            IO.File.Delete(tFileName)
        End If

        Try
            LogFile = IO.File.CreateText(tFileName)
            sLogFilepath = tFileName
            LogFile.WriteLine("Log File Created:{0}", Date.Now)
            LogFile.Flush()
            LogFile.Close()
        Catch ex As Exception
            Debug.Print("Error - Cannot Create Log File: {0}", ex.Message)
        End Try
        Return tFileName
    End Function

    ''' <summary>
    ''' Appends one line to the file at pLogName, opening and closing it on each call so every line
    ''' reaches the disk at once. An empty message is replaced by a placeholder, so a blank call
    ''' still leaves a line. Any failure, such as an empty path, is printed to debug output and
    ''' never reaches the caller.
    ''' </summary>
    Public Sub LogMessage(pLogName As String, pMessage As String)
        If pMessage = "" Then
            pMessage = "Log Message Null Value"
        End If
        Try
            ' AppendText creates the file when it does not exist yet, so this works without a
            ' prior CreateLogFile as long as the folder exists.
            LogFile = IO.File.AppendText(pLogName)
            LogFile.WriteLine(pMessage)
            LogFile.Flush()
            LogFile.Close()
        Catch ex As Exception
            Debug.Print("Error Log Message:{0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same as LogMessage, with the long time and long date in the current culture's format written
    ''' before the message.
    ''' </summary>
    Public Sub LogMessageWithDateTime(pLogName As String, pMessage As String)
        If pMessage = "" Then
            pMessage = "LogMessageWithDateTime Null Value"
        End If
        Try
            LogFile = IO.File.AppendText(pLogName)
            LogFile.WriteLine("{0} {1} - {2}", Date.Now.ToLongTimeString(), Date.Now.ToLongDateString, pMessage)
            LogFile.Flush()
            LogFile.Close()
        Catch ex As Exception
            Debug.Print("Error Log Message:{0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as LogMessage, prefixed with the long date only.
    ''' </summary>
    Public Sub LogMessageWithDate(pLogName As String, pMessage As String)
        If pMessage = "" Then
            pMessage = "LogMessageWithDate Null Value"
        End If
        Try
            LogFile = IO.File.AppendText(pLogName)
            LogFile.WriteLine("{0} - {1}", Date.Now.ToLongDateString, pMessage)
            LogFile.Flush()
            LogFile.Close()
        Catch ex As Exception
            Debug.Print("Error Log Message:{0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as LogMessage, prefixed with the long time only.
    ''' </summary>
    Public Sub LogMessageWithTime(pLogName As String, pMessage As String)
        If pMessage = "" Then
            pMessage = "LogMessageWithTime Null Value"
        End If
        Try
            LogFile = IO.File.AppendText(pLogName)
            LogFile.WriteLine("{0} - {1}", Date.Now.ToLongTimeString(), pMessage)
            LogFile.Flush()
            LogFile.Close()
        Catch ex As Exception
            Debug.Print("Error Log Message:{0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Critical-path counterpart of LogMessage. It appends to sCriticalLogFilepath, which
    ''' CreateCriticalPathLogFile sets; while that path is still empty, nothing but a debug message
    ''' is written.
    ''' </summary>
    Public Sub CriticalPathLogMessage(pLogName As String, pMessage As String)
        If pMessage = "" Then
            pMessage = "CriticalPath Log Message Null Value"
        End If
        Try
            CriticalPathLogFile = IO.File.AppendText(sCriticalLogFilepath)
            CriticalPathLogFile.WriteLine(pMessage)
            CriticalPathLogFile.Flush()
            CriticalPathLogFile.Close()
        Catch ex As Exception
            Debug.Print("Error CriticalPath Log Message:{0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Critical-path version of LogMessageWithDateTime, also writing to sCriticalLogFilepath.
    ''' </summary>
    Public Sub CriticalPathLogMessageWithDateTime(pLogName As String, pMessage As String)
        If pMessage = "" Then
            pMessage = "CriticalPath LogMessageWithDateTime Null Value"
        End If
        Try
            CriticalPathLogFile = IO.File.AppendText(sCriticalLogFilepath)
            CriticalPathLogFile.WriteLine("{0} {1} - {2}", Date.Now.ToLongTimeString(), Date.Now.ToLongDateString, pMessage)
            CriticalPathLogFile.Flush()
            CriticalPathLogFile.Close()
        Catch ex As Exception
            Debug.Print("Error CriticalPath Log Message:{0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Critical-path version of LogMessageWithDate, writing to sCriticalLogFilepath.
    ''' </summary>
    Public Sub CriticalPathLogMessageWithDate(pLogName As String, pMessage As String)
        If pMessage = "" Then
            pMessage = "LogMessageWithDate Null Value"
        End If
        Try
            CriticalPathLogFile = IO.File.AppendText(sCriticalLogFilepath)
            CriticalPathLogFile.WriteLine("{0} - {1}", Date.Now.ToLongDateString, pMessage)
            CriticalPathLogFile.Flush()
            CriticalPathLogFile.Close()
        Catch ex As Exception
            Debug.Print("Error CriticalPath Log Message:{0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Critical-path version of LogMessageWithTime, writing to sCriticalLogFilepath.
    ''' </summary>
    Public Sub CriticalPathLogMessageWithTime(pLogName As String, pMessage As String)
        If pMessage = "" Then
            pMessage = "CriticalPathLogMessageWithTime Null Value"
        End If
        Try
            CriticalPathLogFile = IO.File.AppendText(sCriticalLogFilepath)
            CriticalPathLogFile.WriteLine("{0} - {1}", Date.Now.ToLongTimeString(), pMessage)
            CriticalPathLogFile.Flush()
            CriticalPathLogFile.Close()
        Catch ex As Exception
            Debug.Print("Error CriticalPath Log Message:{0}", ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Writes X, Y, Width and Height as four Int32 values, 16 bytes in all, in the layout
    ''' LoadRectangle reads back.
    ''' </summary>
    Public Sub SaveRectangle(pBF As IO.BinaryWriter, pRec As Rectangle)
        With pBF
            .Write(pRec.X)
            .Write(pRec.Y)
            .Write(pRec.Width)
            .Write(pRec.Height)
        End With
    End Sub

    ''' <summary>
    ''' RectangleF version of SaveRectangle: four Single values, also 16 bytes, read back by
    ''' LoadRectangleF.
    ''' </summary>
    Public Sub SaveRectangleF(pBF As IO.BinaryWriter, pRec As RectangleF)
        With pBF
            .Write(pRec.X)
            .Write(pRec.Y)
            .Write(pRec.Width)
            .Write(pRec.Height)
        End With
    End Sub

    ''' <summary>
    ''' Reads the 16 bytes SaveRectangle wrote, in X, Y, Width, Height order.
    ''' </summary>
    Public Function LoadRectangle(pBF As IO.BinaryReader) As Rectangle
        LoadRectangle = New Rectangle
        With pBF
            LoadRectangle.X = .ReadInt32()
            LoadRectangle.Y = .ReadInt32()
            LoadRectangle.Width = .ReadInt32()
            LoadRectangle.Height = .ReadInt32()
        End With
    End Function

    ''' <summary>
    ''' Reads the four Singles written by SaveRectangleF. The return value starts as an empty
    ''' RectangleF and each field is filled in turn.
    ''' </summary>
    Public Function LoadRectangleF(pBF As IO.BinaryReader) As RectangleF
        With pBF
            LoadRectangleF.X = .ReadSingle()
            LoadRectangleF.Y = .ReadSingle()
            LoadRectangleF.Width = .ReadSingle()
            LoadRectangleF.Height = .ReadSingle()
        End With
    End Function

    ''' <summary>
    ''' Writes a presence flag, then the family name, the font name, the point size and the bold,
    ''' italic and underline flags. The size is stored in points whatever unit the font was built
    ''' with, and strikeout is not stored.
    ''' </summary>
    Public Sub SaveFont(pBF As IO.BinaryWriter, pFont As Font)
        With pBF
            If pFont Is Nothing Then
                .Write(False)
            Else
                .Write(True)
                .Write(pFont.FontFamily.Name)
                .Write(pFont.Name)
                .Write(pFont.SizeInPoints)
                .Write(pFont.Bold)
                .Write(pFont.Italic)
                .Write(pFont.Underline)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes a presence flag and lets cLineStyle write its own fields after it; LoadLineStyle
    ''' reads the flag first.
    ''' </summary>
    Public Sub SaveLineStyle(pBF As IO.BinaryWriter, pLineStyle As cLineStyle)
        If pLineStyle Is Nothing Then
            pBF.Write(False)
        Else
            pBF.Write(True)
            pLineStyle.Save(pBF)
        End If
    End Sub

    ''' <summary>
    ''' Reads the flag SaveLineStyle wrote. When it is set, a new cLineStyle loads its fields. A
    ''' failed load returns Nothing, logged when DebugLevel1 is above 2. The stream is not rewound,
    ''' so the next read starts wherever cLineStyle.Load stopped.
    ''' </summary>
    Public Function LoadLineStyle(pProject As cDalreliaProject, pBF As IO.BinaryReader) As cLineStyle
        Dim tOK As Boolean
        tOK = pBF.ReadBoolean()
        If tOK Then
            LoadLineStyle = New cLineStyle
            If Not LoadLineStyle.Load(pProject, pBF) Then
                LoadLineStyle = Nothing
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load LineStyle - Error Loading")
                End If
            End If
        Else
            LoadLineStyle = Nothing
        End If
    End Function

    ''' <summary>
    ''' Reads a SaveFont record and rebuilds the font from its family name, point size and style
    ''' flags. The stored font name must still be read so the next fields line up. If the family
    ''' cannot be made, the user is warned once per family name. Arial is then tried, with the size
    ''' reset to 8.25 when outside 6 to 72, and the style reset to Regular when outside 0 to 254.
    ''' Nothing is returned when the flag is False or Arial also fails.
    ''' </summary>
    Public Function LoadFont(pProject As cDalreliaProject, pBF As IO.BinaryReader) As Font
        Dim tName As String
        Dim tFaceName As String
        Dim tIfFont As Boolean
        Dim tSize As Single
        Dim tStyle As FontStyle = 0
        Dim tBold As Boolean, tItalic As Boolean, tUnderline As Boolean
        With pBF
            tIfFont = .ReadBoolean
            If tIfFont Then
                tName = .ReadString()
                tFaceName = .ReadString()
                tSize = .ReadSingle()
                tBold = .ReadBoolean()
                tItalic = .ReadBoolean()
                tUnderline = .ReadBoolean()
                ' Bold starts the style and italic and underline are Or'd in, so bold plus
                ' underline gives FontStyle value 1 + 4 = 5.
                If tBold Then
                    tStyle = FontStyle.Bold
                End If
                If tItalic Then
                    tStyle = tStyle Or FontStyle.Italic
                End If
                If tUnderline Then
                    tStyle = tStyle Or FontStyle.Underline
                End If
                Try
                    ' A Font built from a FontFamily and a size measures that size in points,
                    ' matching the SizeInPoints value SaveFont wrote.
                    LoadFont = New Font(New FontFamily(tName), tSize, tStyle)
                Catch ex As Exception
                    ' A failing empty family name is not reported. Other names are reported only
                    ' the first time they fail in this run, tracked through tBadFonts.
                    If tName <> "" Then
                        If tBadFonts.Count = 0 Then
                            tBadFonts.Add(tName)
                            MsgBox("Unable to Create Font:" & vbCrLf & tName & vbCrLf & " Size:" & tSize.ToString() & vbCrLf & " Style:" & tStyle.ToString() & vbCrLf & vbCrLf & "Changing Font to Arial", MsgBoxStyle.Exclamation)
                            If DebugLevel1 > 0 Then
                                Dim tMsg As String = "Project:" & pProject.Name & "  Invalid Font:" & tName & " - changing to Arial"
                                LogMessageWithDateTime(LogFileName, tMsg)
                            End If
                        Else
                            If Not tBadFonts.Contains(tName) Then
                                tBadFonts.Add(tName)
                                MsgBox("Unable to Create Font:" & vbCrLf & tName & vbCrLf & " Size:" & tSize.ToString() & vbCrLf & " Style:" & tStyle.ToString() & vbCrLf & vbCrLf & "Creating New Font as Arial", MsgBoxStyle.Exclamation)
                                If DebugLevel1 > 0 Then
                                    Dim tMsg As String = "Project:" & pProject.Name & "  Invalid Font:" & tName & " - changing to Arial"
                                    LogMessageWithDateTime(LogFileName, tMsg)
                                End If
                            End If
                        End If
                    End If
                    LoadFont = Nothing
                End Try

                ' Example: a missing family saved at 100 points bold comes back here as 8.25-point
                ' bold Arial.
                If LoadFont Is Nothing Then
                    Try
                        If tSize < 6 Or tSize > 72 Then
                            tSize = 8.25
                        End If
                        If tStyle < 0 Or tStyle > 254 Then
                            tStyle = FontStyle.Regular
                        End If
                        LoadFont = New Font("Arial", tSize, tStyle)
                    Catch ex As Exception
                        MsgBox("Unable to Create Arial Font:" & vbCrLf & tName & vbCrLf & " Size:" & tSize.ToString() & vbCrLf & " Style:" & tStyle.ToString(), MsgBoxStyle.Exclamation)
                        LoadFont = Nothing
                        If DebugLevel1 > 0 Then
                            Dim tMsg As String = "Project:" & pProject.Name & "  Unable to create Arial Font"
                            LogMessageWithDateTime(LogFileName, tMsg)
                        End If
                    End Try
                End If
            Else
                LoadFont = Nothing
            End If
        End With
    End Function

    ''' <summary>
    ''' Reads one Int32 packed as Color.ToArgb packs it, with alpha in the top byte, then red, green
    ''' and blue.
    ''' </summary>
    Public Function LoadColor(pBF As IO.BinaryReader) As Color
        Dim tARGB As Integer
        tARGB = pBF.ReadInt32()
        LoadColor = Color.FromArgb(tARGB)
    End Function

    ''' <summary>
    ''' Writes an Int32 count followed by the elements. Nothing and an empty array both write count
    ''' 0, and LoadBooleanArray returns Nothing for 0, so an empty array comes back as Nothing.
    ''' </summary>
    Public Sub SaveBooleanArray(pbf As IO.BinaryWriter, pArray() As Boolean)
        Dim tCount As Integer, i As Integer
        With pbf
            If pArray IsNot Nothing Then
                tCount = pArray.Length
                If tCount > 0 Then
                    .Write(tCount)
                    For i = 0 To tCount - 1
                        .Write(pArray(i))
                    Next
                Else
                    .Write(0)
                End If
            Else
                .Write(0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads the count and then that many Booleans. A count of 0 or less returns Nothing without
    ''' reading further.
    ''' </summary>
    Public Function LoadBooleanArray(pbf As IO.BinaryReader) As Boolean()
        Dim tCount As Integer
        With pbf
            tCount = .ReadInt32()
            If tCount > 0 Then
                Dim tArray(tCount - 1) As Boolean
                For i As Integer = 0 To tCount - 1
                    tArray(i) = .ReadBoolean()
                Next
                Return tArray
            Else
                Return Nothing
            End If
        End With
    End Function

    ''' <summary>
    ''' Same count-then-elements layout as SaveBooleanArray, with 4-byte Singles; Nothing and empty
    ''' both write 0.
    ''' </summary>
    Public Sub SaveSingleArray(pbf As IO.BinaryWriter, pArray() As Single)
        Dim tCount As Integer, i As Integer
        With pbf
            If pArray IsNot Nothing Then
                tCount = pArray.Length
                If tCount > 0 Then
                    .Write(tCount)
                    For i = 0 To tCount - 1
                        .Write(pArray(i))
                    Next
                Else
                    .Write(0)
                End If
            Else
                .Write(0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Counterpart of SaveSingleArray; a count of 0 or below gives Nothing.
    ''' </summary>
    Public Function LoadSingleArray(pbf As IO.BinaryReader) As Single()
        Dim tCount As Integer
        With pbf
            tCount = .ReadInt32()
            If tCount > 0 Then
                Dim tArray(tCount - 1) As Single
                For i As Integer = 0 To tCount - 1
                    tArray(i) = .ReadSingle()
                Next
                Return tArray
            Else
                Return Nothing
            End If
        End With
    End Function

    ''' <summary>
    ''' Same count-then-elements layout with 8-byte Longs.
    ''' </summary>
    Public Sub SaveLongArray(pbf As IO.BinaryWriter, pArray() As Long)
        Dim tCount As Integer, i As Integer
        With pbf
            If pArray IsNot Nothing Then
                tCount = pArray.Length
                If tCount > 0 Then
                    .Write(tCount)
                    For i = 0 To tCount - 1
                        .Write(pArray(i))
                    Next
                Else
                    .Write(0)
                End If
            Else
                .Write(0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Counterpart of SaveLongArray, reading one Int64 per element; a count of 0 or below gives
    ''' Nothing.
    ''' </summary>
    Public Function LoadLongArray(pbf As IO.BinaryReader) As Long()
        Dim tCount As Integer
        With pbf
            tCount = .ReadInt32()
            If tCount > 0 Then
                Dim tArray(tCount - 1) As Long
                For i As Integer = 0 To tCount - 1
                    tArray(i) = .ReadInt64()
                Next
                Return tArray
            Else
                Return Nothing
            End If
        End With
    End Function

    ''' <summary>
    ''' Writes the count and then each date as the Int64 from Date.ToBinary, which keeps the Kind
    ''' (local, UTC or unspecified) as well as the ticks. Every item in the list must be a Date. An
    ''' empty or missing list writes 0.
    ''' </summary>
    Public Sub SaveDateArrayList(pbf As IO.BinaryWriter, pDataArrayList As ArrayList)
        Dim tCount As Integer
        Dim tDate As Date
        With pbf
            If pDataArrayList IsNot Nothing Then
                tCount = pDataArrayList.Count
                If tCount > 0 Then
                    .Write(tCount)
                    For Each tDate In pDataArrayList
                        .Write(tDate.ToBinary())
                    Next
                Else
                    .Write(0)
                End If
            Else
                .Write(0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads each date through LoadDate. A count of 0 returns Nothing rather than the empty
    ''' ArrayList created first, so callers must handle Nothing.
    ''' </summary>
    Public Function LoadDateArrayList(pbf As IO.BinaryReader) As ArrayList
        Dim tCount As Integer
        Dim tDate As Date
        With pbf
            LoadDateArrayList = New ArrayList
            tCount = .ReadInt32()
            If tCount > 0 Then
                For i As Integer = 0 To tCount - 1
                    tDate = LoadDate(pbf)
                    LoadDateArrayList.Add(tDate)
                Next
                Return LoadDateArrayList
            Else
                Return Nothing
            End If
        End With
    End Function

    ''' <summary>
    ''' Date-array version of the same layout, with one ToBinary Int64 per element.
    ''' </summary>
    Public Sub SaveDateArray(pbf As IO.BinaryWriter, pArray() As Date)
        Dim tCount As Integer, i As Integer
        With pbf
            If pArray IsNot Nothing Then
                tCount = pArray.Length
                If tCount > 0 Then
                    .Write(tCount)
                    For i = 0 To tCount - 1
                        .Write(pArray(i).ToBinary())
                    Next
                Else
                    .Write(0)
                End If
            Else
                .Write(0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Counterpart of SaveDateArray; each element goes through LoadDate, and a count of 0 or below
    ''' gives Nothing.
    ''' </summary>
    Public Function LoadDateArray(pbf As IO.BinaryReader) As Date()
        Dim tCount As Integer
        With pbf
            tCount = .ReadInt32()
            If tCount > 0 Then
                Dim tArray(tCount - 1) As Date
                For i As Integer = 0 To tCount - 1
                    tArray(i) = LoadDate(pbf)
                Next
                Return tArray
            Else
                Return Nothing
            End If
        End With
    End Function

    ''' <summary>
    ''' Integer version of the count-then-elements layout; the grid layout records use it for widths
    ''' and display indexes.
    ''' </summary>
    Public Sub SaveIntegerArray(pbf As IO.BinaryWriter, pArray() As Integer)
        Dim tCount As Integer, i As Integer
        With pbf
            If pArray IsNot Nothing Then
                tCount = pArray.Length
                If tCount > 0 Then
                    .Write(tCount)
                    For i = 0 To tCount - 1
                        .Write(pArray(i))
                    Next
                Else
                    .Write(0)
                End If
            Else
                .Write(0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Counterpart of SaveIntegerArray; a count of 0 or below gives Nothing.
    ''' </summary>
    Public Function LoadIntegerArray(pbf As IO.BinaryReader) As Integer()
        Dim tCount As Integer
        With pbf
            tCount = .ReadInt32()
            If tCount > 0 Then
                Dim tArray(tCount - 1) As Integer
                For i As Integer = 0 To tCount - 1
                    tArray(i) = .ReadInt32()
                Next
                Return tArray
            Else
                Return Nothing
            End If
        End With
    End Function

    ''' <summary>
    ''' Writes the count and then each Guid's 16 bytes. BinaryWriter.Write(Byte()) writes raw bytes
    ''' with no length prefix, so a reader must read exactly 16 bytes per element.
    ''' </summary>
    Public Sub SaveGuidArray(pbf As IO.BinaryWriter, pArray() As Guid)
        Dim tCount As Integer, i As Integer
        With pbf
            If pArray IsNot Nothing Then
                tCount = pArray.Length
                If tCount > 0 Then
                    .Write(tCount)
                    For i = 0 To tCount - 1
                        .Write(pArray(i).ToByteArray())
                    Next
                Else
                    .Write(0)
                End If
            Else
                .Write(0)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Empty and Nothing strings are both written as the sentinel '_NULL_', after BinaryWriter's
    ''' usual length prefix. LoadString turns the sentinel back into an empty string, so Nothing
    ''' loads as an empty string, and a genuine '_NULL_' text also loads as empty.
    ''' </summary>
    Public Sub SaveString(pBF As IO.BinaryWriter, tString As String)
        If tString Is Nothing Then
            pBF.Write("_NULL_")
        ElseIf tString = "" Then
            pBF.Write("_NULL_")
        Else
            pBF.Write(tString)
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of SaveString. The sentinel becomes an empty string, and any other text is
    ''' returned as read.
    ''' </summary>
    Public Function LoadString(pBF As IO.BinaryReader) As String
        LoadString = pBF.ReadString()
        If LoadString = "_NULL_" Then
            LoadString = ""
        End If
    End Function

    ''' <summary>
    ''' Each element goes through SaveString, so empty or Nothing elements load back as empty
    ''' strings. The array itself follows the same count rule as SaveBooleanArray.
    ''' </summary>
    Public Sub SaveStringArray(pbf As IO.BinaryWriter, pArray() As String)
        Dim tCount As Integer, i As Integer
        With pbf
            If pArray IsNot Nothing Then
                tCount = pArray.Length
                If tCount > 0 Then
                    .Write(tCount)
                    For i = 0 To tCount - 1
                        SaveString(pbf, pArray(i))
                    Next
                Else
                    .Write(0)
                End If
            Else
                .Write(0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Counterpart of SaveStringArray, reading each element through LoadString; a count of 0 or
    ''' below gives Nothing.
    ''' </summary>
    Public Function LoadStringArray(pbf As IO.BinaryReader) As String()
        Dim tCount As Integer
        With pbf
            tCount = .ReadInt32()
            If tCount > 0 Then
                Dim tArray(tCount - 1) As String
                For i As Integer = 0 To tCount - 1
                    tArray(i) = LoadString(pbf)
                Next
                Return tArray
            Else
                Return Nothing
            End If
        End With
    End Function

    ''' <summary>
    ''' Rebuilds a Date from the Int64 written by Date.ToBinary, restoring its Kind as well as its
    ''' ticks.
    ''' </summary>
    Public Function LoadDate(pBF As IO.BinaryReader) As Date
        Dim tDate As Long
        tDate = pBF.ReadInt64()
        LoadDate = Date.FromBinary(tDate)
    End Function

    ''' <summary>
    ''' Writes a record-type byte and a presence flag. Then come the printer name, collate, copies,
    ''' duplex, and the default page's colour, orientation and four margins. Paper size, paper
    ''' source and resolution follow only when the printer is valid, behind a second flag.
    ''' LoadPrinterSettings must read the same fields in the same order and widths.
    ''' </summary>
    Public Sub SavePrinterSettings(pBF As IO.BinaryWriter, pPS As Drawing.Printing.PrinterSettings)
        ' The record-type byte lets LoadPrinterSettings refuse a stream that is not positioned on
        ' a printer-settings record.
        pBF.Write(CByte(eRecordType.recPrinterSettings))
        If pPS Is Nothing Then
            pBF.Write(False)
        Else
            pBF.Write(True)
            SaveString(pBF, pPS.PrinterName)
            pBF.Write(pPS.Collate)
            ' Copies is a Short, so two bytes are written; the loader reads Int16 to match.
            pBF.Write(pPS.Copies)
            pBF.Write(CInt(pPS.Duplex))
            ' Default Page Settings
            With pPS.DefaultPageSettings
                pBF.Write(.Color)
                pBF.Write(.Landscape)
                pBF.Write(.Margins.Left)
                pBF.Write(.Margins.Top)
                pBF.Write(.Margins.Right)
                pBF.Write(.Margins.Bottom)
                ' IsValid tells whether PrinterName names an installed printer. The flag written
                ' here tells the loader whether paper, source and resolution fields follow.
                If pPS.IsValid Then
                    pBF.Write(True)
                    SaveString(pBF, .PaperSize.PaperName)
                    pBF.Write(.PaperSize.RawKind)
                    pBF.Write(.PaperSize.Width)
                    pBF.Write(.PaperSize.Height)

                    pBF.Write(.PaperSource.RawKind)
                    SaveString(pBF, .PaperSource.SourceName)

                    pBF.Write(CInt(.PrinterResolution.Kind))
                    pBF.Write(.PrinterResolution.X)
                    pBF.Write(.PrinterResolution.Y)
                Else
                    pBF.Write(False)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads a SavePrinterSettings record into a new PrinterSettings. A wrong record byte, a False
    ''' presence flag or any read error returns Nothing, logged when DebugLevel1 is above 2. Bytes
    ''' already read are not given back, so the caller's stream position has still moved.
    ''' </summary>
    Public Function LoadPrinterSettings(pBF As IO.BinaryReader) As Drawing.Printing.PrinterSettings
        Dim tRecordType As Byte
        Dim tOK As Boolean
        Try
            With pBF
                tRecordType = .ReadByte
                If tRecordType = eRecordType.recPrinterSettings Then
                    tOK = .ReadBoolean()
                    If tOK Then
                        Dim tMargin As New Margins()
                        Dim tPaperSize As New PaperSize()
                        Dim tPaperSource As New PaperSource()
                        Dim tPrinterResolution As New PrinterResolution()
                        Dim tPrinterSettings As New Drawing.Printing.PrinterSettings()
                        Dim tPrinterName As String = LoadString(pBF)
                        Dim tCollate As Boolean = pBF.ReadBoolean()
                        ' Read as Int16 because SavePrinterSettings wrote the Short Copies
                        ' property.
                        Dim tCopies As Integer = pBF.ReadInt16()
                        Dim tDuplex As Duplex = CType(pBF.ReadInt32(), Duplex)
                        ' Colour belongs to the page settings but is read here, before landscape,
                        ' because that is where it sits in the record.
                        Dim tColor As Boolean = pBF.ReadBoolean()

                        With tPrinterSettings
                            .PrinterName = tPrinterName
                            .Duplex = tDuplex
                            .Collate = tCollate
                            .Copies = CShort(tCopies)
                        End With

                        Dim tLandscape As Boolean = .ReadBoolean()
                        tMargin.Left = .ReadInt32()
                        tMargin.Top = .ReadInt32()
                        tMargin.Right = .ReadInt32()
                        tMargin.Bottom = .ReadInt32()
                        With tPrinterSettings.DefaultPageSettings
                            .Color = tColor
                            .Landscape = tLandscape
                            .Margins = tMargin
                        End With

                        Dim tOKSizes As Boolean = .ReadBoolean
                        ' Paper, source and resolution are present only when the saved printer was
                        ' valid; otherwise the page keeps the defaults of the new PrinterSettings.
                        If tOKSizes Then
                            tPaperSize.PaperName = LoadString(pBF)
                            tPaperSize.RawKind = .ReadInt32()
                            tPaperSize.Width = .ReadInt32()
                            tPaperSize.Height = .ReadInt32()

                            tPaperSource.RawKind = .ReadInt32()
                            tPaperSource.SourceName = LoadString(pBF)

                            tPrinterResolution.Kind = CType(.ReadInt32(), PrinterResolutionKind)
                            tPrinterResolution.X = .ReadInt32()
                            tPrinterResolution.Y = .ReadInt32()

                            With tPrinterSettings.DefaultPageSettings
                                .PaperSource = tPaperSource
                                .PaperSize = tPaperSize
                                .PrinterResolution = tPrinterResolution
                            End With
                        End If

                        If DebugLevel1 > 6 Then
                            Dim tMsg As String = "Loaded PrinterSettings"
                            LogMessage(LogFileName, tMsg)
                        End If

                        Return tPrinterSettings
                    Else
                        If DebugLevel1 > 2 Then
                            LogMessage(LogFileName, "Load PrinterSettings - Null PrinterSettings Record")
                        End If
                        Return Nothing
                    End If
                Else
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Load PrinterSettings - Invalid Record")
                    End If
                    Return Nothing
                End If
            End With
        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load PrinterSettings -- Invalid Record")
            End If
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' PaperSize record: the name through SaveString, then RawKind, Width and Height as Int32, with
    ''' the sizes in hundredths of an inch.
    ''' </summary>
    Public Sub SavePaperSize(pBF As IO.BinaryWriter, pPS As PaperSize)
        With pBF
            SaveString(pBF, pPS.PaperName)
            .Write(pPS.RawKind)
            .Write(pPS.Width)
            .Write(pPS.Height)
        End With
    End Sub

    ''' <summary>
    ''' Counterpart of SavePaperSize; an empty saved name comes back as an empty string.
    ''' </summary>
    Public Function LoadPaperSize(pBF As IO.BinaryReader) As Drawing.Printing.PaperSize
        LoadPaperSize = New Drawing.Printing.PaperSize()
        With pBF
            LoadPaperSize.PaperName = LoadString(pBF)
            LoadPaperSize.RawKind = .ReadInt32()
            LoadPaperSize.Width = .ReadInt32()
            LoadPaperSize.Height = .ReadInt32()
        End With
    End Function

    ''' <summary>
    ''' Writes the count and then each PaperSize in the list's key order. The keys themselves are
    ''' not written, so LoadCustomPageSizes keys the sizes by their PaperName.
    ''' </summary>
    Public Sub SaveCustomPageSizes(pBF As IO.BinaryWriter, pCustomSizes As SortedList(Of String, PaperSize))
        With pBF
            If pCustomSizes Is Nothing Then
                .Write(0)
            Else
                .Write(pCustomSizes.Count)
                Dim tSizes As IList(Of PaperSize) = pCustomSizes.Values
                For Each tPaperSize As PaperSize In tSizes
                    SavePaperSize(pBF, tPaperSize)
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Re-keys each size by its PaperName. Two sizes with the same name make SortedList.Add throw,
    ''' and that exception is not caught here. A saved count of 0 gives an empty list, not Nothing.
    ''' </summary>
    Public Function LoadCustomPageSizes(pBF As IO.BinaryReader) As SortedList(Of String, PaperSize)
        LoadCustomPageSizes = New SortedList(Of String, PaperSize)
        Dim tCount As Integer
        Dim tPaperSize As Drawing.Printing.PaperSize
        With pBF
            tCount = .ReadInt32()
            For i As Integer = 1 To tCount
                tPaperSize = LoadPaperSize(pBF)
                LoadCustomPageSizes.Add(tPaperSize.PaperName, tPaperSize)
            Next
        End With
    End Function

    ''' <summary>
    ''' Like SavePrinterSettings without the printer-level fields: record byte, presence flag,
    ''' colour, orientation and margins. Paper, source and resolution follow only when the page's
    ''' printer is valid.
    ''' </summary>
    Public Sub SavePrinterPageSettings(pBF As IO.BinaryWriter, pPS As PageSettings)
        pBF.Write(CByte(eRecordType.recPrinterPageSettings))
        If pPS Is Nothing Then
            pBF.Write(False)
        Else
            pBF.Write(True)
            ' Default Page Settings
            With pPS
                pBF.Write(.Color)
                pBF.Write(.Landscape)
                pBF.Write(.Margins.Left)
                pBF.Write(.Margins.Top)
                pBF.Write(.Margins.Right)
                pBF.Write(.Margins.Bottom)
                ' Validity is checked on the printer these page settings belong to.
                If pPS.PrinterSettings.IsValid Then
                    pBF.Write(True)
                    SaveString(pBF, .PaperSize.PaperName)
                    pBF.Write(.PaperSize.RawKind)
                    pBF.Write(.PaperSize.Width)
                    pBF.Write(.PaperSize.Height)

                    pBF.Write(.PaperSource.RawKind)
                    SaveString(pBF, .PaperSource.SourceName)

                    pBF.Write(CInt(.PrinterResolution.Kind))
                    pBF.Write(.PrinterResolution.X)
                    pBF.Write(.PrinterResolution.Y)
                Else
                    pBF.Write(False)
                    Exit Sub
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of SavePrinterPageSettings, with the same Nothing-on-error and logging rules as
    ''' LoadPrinterSettings.
    ''' </summary>
    Public Function LoadPrinterPageSettings(pBF As IO.BinaryReader) As PageSettings
        Dim tRecordType As Byte
        Dim tOK As Boolean
        Try
            With pBF
                tRecordType = .ReadByte
                If tRecordType = eRecordType.recPrinterPageSettings Then
                    tOK = .ReadBoolean()
                    If tOK Then
                        Dim tMargin As New Margins()
                        Dim tPaperSize As New PaperSize()
                        Dim tPaperSource As New PaperSource()
                        Dim tPrinterResolution As New PrinterResolution()
                        Dim tPrinterPageSettings As New PageSettings
                        Dim tColor As Boolean = .ReadBoolean()
                        Dim tLandscape As Boolean = .ReadBoolean()
                        tMargin.Left = .ReadInt32()
                        tMargin.Top = .ReadInt32()
                        tMargin.Right = .ReadInt32()
                        tMargin.Bottom = .ReadInt32()
                        With tPrinterPageSettings
                            .Color = tColor
                            .Landscape = tLandscape
                            .Margins = tMargin
                        End With


                        Dim tOKSizes As Boolean = .ReadBoolean
                        If tOKSizes Then
                            tPaperSize.PaperName = LoadString(pBF)
                            tPaperSize.RawKind = .ReadInt32()
                            tPaperSize.Width = .ReadInt32()
                            tPaperSize.Height = .ReadInt32()

                            tPaperSource.RawKind = .ReadInt32()
                            tPaperSource.SourceName = LoadString(pBF)

                            tPrinterResolution.Kind = CType(.ReadInt32(), PrinterResolutionKind)
                            tPrinterResolution.X = .ReadInt32()
                            tPrinterResolution.Y = .ReadInt32()

                            With tPrinterPageSettings
                                .PaperSource = tPaperSource
                                .PaperSize = tPaperSize
                                .PrinterResolution = tPrinterResolution
                            End With
                        End If
                        If DebugLevel1 > 6 Then
                            Dim tMsg As String = "Loaded PrinterPageSettings"
                            LogMessage(LogFileName, tMsg)
                        End If
                        Return tPrinterPageSettings
                    Else
                        If DebugLevel1 > 2 Then
                            LogMessage(LogFileName, "Load PrinterPageSettings - Null PageSettings Record")
                        End If
                        Return Nothing
                    End If
                Else
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Load PrinterPageSettings - Invalid Record")
                    End If
                    Return Nothing
                End If
            End With
        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load PrinterSettings -- Invalid Record")
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Creates pPath when it is missing, and tells the user if it still does not exist afterwards;
    ''' an existing folder is left alone.
    ''' </summary>
    Public Sub CheckFilePathCheckError(pPath As String)
        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, vbInformation)
            Else
                ' debug statement
            End If
        Else
            ' debug statement
        End If
    End Sub

    ''' <summary>
    ''' Writes the four Version parts as Int32 values, defaulting to the running assembly's version.
    ''' A Version built with fewer parts holds -1 in the missing ones, which the Version constructor
    ''' in LoadVersionNumber rejects, so a passed version needs all four parts.
    ''' </summary>
    Public Sub SaveVersionNumber(pBF As IO.BinaryWriter, Optional pVersion As Version = Nothing)
        Dim tVersion As Version
        With pBF
            ' Version overloads =, so comparing with Nothing tests for a missing argument.
            If pVersion = Nothing Then
                tVersion = My.Application.Info.Version
            Else
                tVersion = pVersion
            End If
            .Write(tVersion.Major)
            .Write(tVersion.Minor)
            .Write(tVersion.Build)
            .Write(tVersion.Revision)
        End With
    End Sub

    ''' <summary>
    ''' Reads Major, Minor, Build and Revision in that order. VB evaluates the arguments left to
    ''' right, which keeps them matched to the written order.
    ''' </summary>
    Public Function LoadVersionNumber(pBF As IO.BinaryReader) As Version
        With pBF
            LoadVersionNumber = New Version(.ReadInt32(), .ReadInt32(), .ReadInt32(), .ReadInt32())
        End With
    End Function


    ''' <summary>
    ''' Writes the count and then each cCalendarDay, in date order, through its own Save. The first
    ''' day that fails stops the loop and returns False after the count is already written, so the
    ''' stream then holds fewer days than it claims and must not be read back. pDays must not be
    ''' Nothing.
    ''' </summary>
    Public Function SaveCalendarDays(pBF As IO.BinaryWriter, pDays As SortedList(Of Date, cCalendarDay)) As Boolean
        If pDays.Count > 0 Then
            Dim tCalendarDays As IList(Of cCalendarDay) = pDays.Values
            pBF.Write(pDays.Count)
            For Each tDay As cCalendarDay In tCalendarDays
                If Not tDay.Save(pBF) Then
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Save cProjectCalendar - Invalid Day Record")
                    End If
                    Return False
                End If
            Next
        Else
            pBF.Write(0)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns the ID of the band whose WBS name is everything before the last dot of pWbsName, or
    ''' 0. Example: '1.2.3' splits into 3 parts, and the last part '3' is 1 character long. The
    ''' parent length is therefore 5 - 1 - 1 = 3, and band '1.2' is looked up. '0', a name without a
    ''' dot, '1.2.' and '.5' all give 0, as does a parent name no band carries.
    ''' </summary>
    Public Function GetParentBandIDFromMSP07WbsName(pWbsName As String, pBands As colBands) As Long
        Dim tBandName As String, tBand As cBand = Nothing
        Dim tBandLength As Integer, tParentLength As Integer
        GetParentBandIDFromMSP07WbsName = 0

        If pWbsName <> "0" Then
            Dim tWBSparts As String() = pWbsName.Split(CChar("."))
            Dim tCount As Integer = tWBSparts.Count

            If tCount > 1 Then
                tBandName = tWBSparts(tCount - 1)
                tBandLength = tBandName.Length
                If tBandLength > 0 Then
                    tParentLength = pWbsName.Length - tBandLength - 1
                    If tParentLength > 0 Then
                        Dim tParentWbsName As String = Microsoft.VisualBasic.Left(pWbsName, tParentLength)
                        tBand = pBands.ItemWithWBSName(tParentWbsName)
                        If Not tBand Is Nothing Then
                            GetParentBandIDFromMSP07WbsName = CLng(tBand.ID)
                        Else
                            GetParentBandIDFromMSP07WbsName = 0
                        End If
                    Else
                        GetParentBandIDFromMSP07WbsName = 0
                    End If
                Else
                    GetParentBandIDFromMSP07WbsName = 0
                End If
            Else
                GetParentBandIDFromMSP07WbsName = 0
            End If
        Else
            GetParentBandIDFromMSP07WbsName = 0
        End If

    End Function

    ''' <summary>
    ''' Finds a band by name, or creates one with the given ID. A new band is named pBandName, or
    ''' 'Band ' plus its ID when the name is empty, and is added to pBands. New bands made here are
    ''' always created with the first-empty-row option set.
    ''' </summary>
    Public Function GetOrCreateBandWithName(pProject As cDalreliaProject, pBandID As Long, pBandName As String, pBands As colBands, pProperties As cProperties, pRows As colChartRows) As cBand


        GetOrCreateBandWithName = pBands.ItemWithName(pBandName)

        If GetOrCreateBandWithName Is Nothing Then
            GetOrCreateBandWithName = New cBand(pProject, pBandID, pProperties, pRows, True)
            If pBandName <> "" Then
                GetOrCreateBandWithName.Name = pBandName
            Else
                GetOrCreateBandWithName.Name = "Band " & GetOrCreateBandWithName.ID
            End If
            pBands.Add(GetOrCreateBandWithName)
        End If

    End Function


    ''' <summary>
    ''' Looks a band up by ID. ID 0 never matches and always creates a new band, named pBandName or
    ''' 'Band ' plus its ID. An existing band 1 is renamed to pBandName whenever the names differ,
    ''' even to an empty name; other existing bands keep their names.
    ''' </summary>
    Public Function GetOrCreateBand(pProject As cDalreliaProject, pBandID As Long, pBandName As String, pBands As colBands, pProperties As cProperties, pRows As colChartRows, Optional pFirstEmptyRow As Boolean = True) As cBand


        If pBandID <> 0 Then
            GetOrCreateBand = pBands.Item(pBandID)
        Else
            GetOrCreateBand = Nothing
        End If

        If GetOrCreateBand Is Nothing Then
            GetOrCreateBand = New cBand(pProject, pBandID, pProperties, pRows, pFirstEmptyRow)
            If pBandName <> "" Then
                GetOrCreateBand.Name = pBandName
            Else
                GetOrCreateBand.Name = "Band " & GetOrCreateBand.ID
            End If
            pBands.Add(GetOrCreateBand)
        Else
            ' need to deal with the default band 1 (name change).....
            If GetOrCreateBand.ID = 1 And GetOrCreateBand.Name <> pBandName Then
                GetOrCreateBand.Name = pBandName
            End If
        End If
    End Function

    ''' <summary>
    ''' Writes the login file to the program's My Documents folder: version, user name, encrypted
    ''' password and the remember flag. Returns the file path, or an empty string on any failure, in
    ''' which case a partly written file may remain.
    ''' </summary>
    Public Function SaveUserLogin(pLogin As DalreliaGeneral.UserLogin) As String
        Dim tFileStream As IO.FileStream = Nothing
        Dim tBf As IO.BinaryWriter
        Dim tPath As String
        Dim tFileName As String

        Try
            tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            CheckFilePathCreateDirectory(tPath)
            tFileName = tPath & "\" & "DalreliaDefinition01.clf"
            tFileStream = IO.File.Create(tFileName)
            tBf = New IO.BinaryWriter(tFileStream)
            With tBf
                SaveVersionNumber(tBf)
                SaveString(tBf, pLogin.Name)
                ' The password's UTF-8 bytes are encrypted with Windows DPAPI under the
                ' current-user scope, with no extra entropy. The result is Base64-encoded so
                ' SaveString can store it as text; Unprotect later succeeds only under the same
                ' Windows account.
                SaveString(tBf, Convert.ToBase64String(ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(pLogin.Password), Nothing, DataProtectionScope.CurrentUser)))
                .Write(pLogin.RememberMe)
            End With
            tFileStream.Close()
            SaveUserLogin = tFileName
        Catch ex As Exception
            Debug.Print("Unable to Save User Login: " & ex.Message)
            If Not tFileStream Is Nothing Then
                tFileStream.Close()
            End If
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads the file SaveUserLogin wrote, in the same order. The login is accepted only if LoginOK
    ''' finds the name with a matching password in sDalreliaUsers, so that list must be loaded
    ''' first. A missing or unopenable file clears the user fields. A failed check clears them and
    ''' sets the menu text to Login. A read or decryption error, such as a file from another Windows
    ''' account, only prints to debug output and leaves the fields as they were.
    ''' </summary>
    Public Sub LoadUserLogin()
        Dim tFileName As String
        Dim tFileStream As IO.FileStream = Nothing
        Dim tBf As IO.BinaryReader
        Dim tVersion As Version
        Dim tUser As DalreliaGeneral.UserLogin

        Try
            tFileName = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory & "\DalreliaDefinition01.clf"
            If Not IO.File.Exists(tFileName) Then
                sDalreliaUser = Nothing
                sDalreliaUserName = ""
                sDalreliaUserPassword = ""
                sDalreliaUserRememberMe = False
                Exit Sub
            End If
            tFileStream = IO.File.OpenRead(tFileName)
        Catch ex As Exception
            Debug.Print("LoadUserLogin-OpenRead: " & ex.Message)
            If Not tFileStream Is Nothing Then
                tFileStream.Close()
            End If
            sDalreliaUser = Nothing
            sDalreliaUserName = ""
            sDalreliaUserPassword = ""
            sDalreliaUserRememberMe = False
            Exit Sub
        End Try

        tBf = New IO.BinaryReader(tFileStream)
        Try
            With tBf
                ' The version is read to move past it; nothing below depends on its value.
                tVersion = LoadVersionNumber(tBf)
                tUser.Name = LoadString(tBf)
                ' Reverses the steps of SaveUserLogin: Base64 decode, DPAPI unprotect, then UTF-8
                ' decode. A failure in any of them jumps to the Catch below.
                tUser.Password = System.Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(LoadString(tBf)), Nothing, DataProtectionScope.CurrentUser))
                tUser.RememberMe = .ReadBoolean()
            End With
            tFileStream.Close()
            ' LoginOK also sets sDalreliaUser to the matched user, or to Nothing on failure.
            If LoginOK(tUser, sDalreliaUsers) Then
                sDalreliaUserName = tUser.Name
                sDalreliaUserPassword = tUser.Password
                sDalreliaUserRememberMe = tUser.RememberMe
                If Not ofMain Is Nothing Then
                    ofMain.mnuLoginLogout.Text = "Logout (" & sDalreliaUserName & ")"
                End If
            Else
                sDalreliaUser = Nothing
                sDalreliaUserName = ""
                sDalreliaUserPassword = ""
                sDalreliaUserRememberMe = False
                If Not ofMain Is Nothing Then
                    ofMain.mnuLoginLogout.Text = "Login"
                End If
            End If
        Catch ex As Exception
            Debug.Print("LoadUserLogin Error: " & ex.Message)
            If Not tFileStream Is Nothing Then
                tFileStream.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Creates the folder when it is missing. Unlike CheckFilePathCheckError it shows no message,
    ''' and any exception goes to the caller's Try.
    ''' </summary>
    Private Sub CheckFilePathCreateDirectory(pPath As String)
        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)
        End If
    End Sub

    ''' <summary>
    ''' Removes the saved login file so the next start has no remembered user; any error is ignored.
    ''' </summary>
    Public Sub DeleteUserLogin()

        Try
            Dim tFileName As String, tPath As String
            tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            CheckFilePathCreateDirectory(tPath)
            tFileName = tPath & "\" & "DalreliaDefinition01.clf"
            If IO.File.Exists(tFileName) Then
                IO.File.Delete(tFileName)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Compares the given name and password with the user list. sDalreliaUser is cleared first, so
    ''' a failed check also drops a user matched earlier; on success it holds the matching
    ''' cUserForProject.
    ''' </summary>
    Public Function LoginOK(tUser As DalreliaGeneral.UserLogin, pUsers As colUsersForProject) As Boolean
        sDalreliaUser = Nothing
        With pUsers
            Dim tDalreliaUser As cUserForProject = .UserWithName(tUser.Name)
            If Not tDalreliaUser Is Nothing Then
                If tDalreliaUser.Password = tUser.Password Then
                    sDalreliaUser = tDalreliaUser
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Saves a form's state and its grid and splitter layout to DialogSettings\&lt;form
    ''' name&gt;.csf in the program's My Documents folder. Forms that share a Name share one file.
    ''' Returns the file name, or an empty string when the form is Nothing or saving fails.
    ''' </summary>
    Public Function SaveDialogSettingsToFile(pWinDialogForm As Form) As String
        Dim tFileName As String
        Dim tFileStream As IO.FileStream = Nothing
        Dim tBf As IO.BinaryWriter
        Dim tPath As String

        If pWinDialogForm Is Nothing Then
            Return ""
        End If

        Try
            tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory & "\DialogSettings"
            CheckFilePathCheckError(tPath)
            tFileName = tPath & "\" & pWinDialogForm.Name & ".csf"
            tFileStream = IO.File.Create(tFileName)
            tBf = New IO.BinaryWriter(tFileStream)
            ' A failed record still closes the file and returns an empty string, but the partly
            ' written file stays on disk.
            If Not SaveDialogSettings(pWinDialogForm, tBf) Then
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Save GridViewSettings - Invalid Record")
                End If
                tFileStream.Close()
                Return ""
            End If
            tFileStream.Close()
            SaveDialogSettingsToFile = tFileName
        Catch ex As Exception
            Debug.Print("Unable to Save GridViewSettings to File: " & ex.Message)
            If Not tFileStream Is Nothing Then
                tFileStream.Close()
            End If
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Record layout: type byte, build number, window state, X, Y, width, height and TopMost. Then
    ''' comes one record for each DataGridView and SplitContainer met while walking the control
    ''' tree, then an Int32 end key. LoadDialogSettings walks the same tree, so adding, removing or
    ''' reordering those controls on the form makes an older file fail or misapply.
    ''' </summary>
    Private Function SaveDialogSettings(pWinDialogForm As Form, pBF As IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recDialogSettings))
                .Write(My.Application.Info.Version.Build)
                .Write(CInt(pWinDialogForm.WindowState))
                .Write(pWinDialogForm.Location.X)
                .Write(pWinDialogForm.Location.Y)
                .Write(pWinDialogForm.Width)
                .Write(pWinDialogForm.Height)
                .Write(pWinDialogForm.TopMost)

                If Not (CheckControlsForItemsToSave(pWinDialogForm.Controls, pBF)) Then
                    Return False
                End If

                ' The end key comes last so the loader can tell whether its control walk stayed in
                ' step with the file.
                .Write(CInt(eEndRecordType.recDialogSettings))
            End With
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Depth-first walk: a control's own record is written before those of its children, so a
    ''' SplitContainer's record precedes the grids inside its panels. The first failed write stops
    ''' the walk and fails the save.
    ''' </summary>
    Private Function CheckControlsForItemsToSave(pControlCollection As Control.ControlCollection, pBf As IO.BinaryWriter) As Boolean
        For Each tControl As Control In pControlCollection
            If Not CheckForDataGridViewAndSplitContainerToSave(tControl, pBf) Then
                Return False
            End If
            If tControl.Controls.Count > 0 Then
                If Not CheckControlsForItemsToSave(tControl.Controls, pBf) Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Same walk for a form's own control collection, the entry point used by SaveDialogSettings.
    ''' </summary>
    Private Function CheckControlsForItemsToSave(pControlCollection As Form.ControlCollection, pBf As IO.BinaryWriter) As Boolean
        For Each tControl As Control In pControlCollection
            If Not CheckForDataGridViewAndSplitContainerToSave(tControl, pBf) Then
                Return False
            End If
            If tControl.Controls.Count > 0 Then
                If Not CheckControlsForItemsToSave(tControl.Controls, pBf) Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Only DataGridView and SplitContainer controls write a record; all other controls add nothing
    ''' to the file.
    ''' </summary>
    Private Function CheckForDataGridViewAndSplitContainerToSave(pControl As Control, pBf As IO.BinaryWriter) As Boolean
        If TypeOf pControl Is DataGridView Then
            If Not SaveDataGridViewLayout(CType(pControl, DataGridView), pBf) Then
                Return False
            End If
        ElseIf TypeOf pControl Is SplitContainer Then
            If Not SaveSplitContainerLayout(CType(pControl, SplitContainer), pBf) Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Applies a saved .csf file to a form when one exists. The flags choose whether location, grid
    ''' and splitter layout, and size are restored. A missing file leaves the form as designed. An
    ''' error stops the load, but anything already applied before it stays.
    ''' </summary>
    Public Sub LoadDialogSettingsFromFile(pWinDialogForm As Form,
                                          Optional pResetWindowLocation As Boolean = True,
                                          Optional pResetDataGridViewLayout As Boolean = True,
                                          Optional pResetWindowSize As Boolean = True)
        Dim tFileName As String
        Dim tFileStream As IO.FileStream = Nothing
        Dim tBf As IO.BinaryReader

        If pWinDialogForm Is Nothing Then
            Exit Sub
        End If

        Try
            tFileName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" &
                My.Settings.DalreliaProjectDefaultDirectory & "\DialogSettings\" & pWinDialogForm.Name & ".csf"
            If Not IO.File.Exists(tFileName) Then
                Exit Sub
            End If
            tFileStream = IO.File.OpenRead(tFileName)
        Catch ex As Exception
            Debug.Print("LoadDialogSettingsFromFile:-OpenRead: " & ex.Message)
            If Not tFileStream Is Nothing Then
                tFileStream.Close()
            End If
            Exit Sub
        End Try

        tBf = New IO.BinaryReader(tFileStream)
        Try
            If Not LoadDialogSettings(pWinDialogForm, tBf, pResetWindowLocation, pResetDataGridViewLayout, pResetWindowSize) Then
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load DialogSettigns - Invalid Record")
                End If
            End If
            tFileStream.Close()
        Catch ex As Exception
            Debug.Print("LoadDialogSettingsFromFile: " & ex.Message)
            If Not tFileStream Is Nothing Then
                tFileStream.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reads the record SaveDialogSettings wrote; if the first byte is not the dialog record type,
    ''' nothing is applied and True is returned. Grid layouts are applied during the control walk,
    ''' while TopMost, location, size and splitter distances wait for a matching end key. Location
    ''' and size are restored only when the window was not minimised and lies fully inside
    ''' overallDisplayBounds. With bounds 0,0 to 1920,1080, a window saved at 100,100 that is 1900
    ''' wide reaches 2000 and is left in place.
    ''' </summary>
    Private Function LoadDialogSettings(pWinDialogForm As Form, pBF As IO.BinaryReader, pResetWindowLocation As Boolean, pResetDataGridViewLayout As Boolean, pResetWindowSize As Boolean) As Boolean
        Const tCheckKey As Integer = eEndRecordType.recDialogSettings
        Dim tKey As Integer, tBuildNumber As Integer
        Dim tX As Integer, tY As Integer, tWidth As Integer, tHeight As Integer
        Dim tTopMost As Boolean = False
        Dim tSplitContainers As New ArrayList()
        Dim tSplitterDistances As New ArrayList()
        Try
            Dim tWindowState As System.Windows.Forms.FormWindowState
            With pBF
                ' This variable first holds the record-type byte; the build number itself is read
                ' into it next.
                tBuildNumber = pBF.ReadByte
                If tBuildNumber = eRecordType.recDialogSettings Then
                    tBuildNumber = .ReadInt32
                    If tBuildNumber < My.Application.Info.Version.Build Then
                    End If
                    tWindowState = CType(.ReadInt32, System.Windows.Forms.FormWindowState)
                    tX = .ReadInt32
                    tY = .ReadInt32
                    tWidth = .ReadInt32
                    tHeight = .ReadInt32
                    tTopMost = .ReadBoolean()

                    ' read until appropriate version keys or EOR
                    If Not CheckControlsForItemsToLoad(pWinDialogForm.Controls, tSplitContainers, tSplitterDistances, pBF, pResetDataGridViewLayout) Then
                        Return False
                    End If
                    tKey = .ReadInt32
                    ' A mismatched key means the control walk did not line up with the file, so
                    ' none of the window settings are applied.
                    If tKey = tCheckKey Then
                        pWinDialogForm.TopMost = tTopMost
                        If pResetWindowLocation Then
                            If Not (tWindowState = System.Windows.Forms.FormWindowState.Minimized) Then
                                If tX >= overallDisplayBounds.Left And tY >= overallDisplayBounds.Top Then
                                    If (tX + tWidth) < overallDisplayBounds.Right And (tY + tHeight) < overallDisplayBounds.Bottom Then
                                        pWinDialogForm.Location = New Point(tX, tY)
                                        If pResetWindowSize Then
                                            pWinDialogForm.Size = New Size(tWidth, tHeight)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' Without a location restore, the saved size is used only if it fits
                            ' when measured from the form's current position.
                            If pResetWindowSize Then
                                If Not (tWindowState = System.Windows.Forms.FormWindowState.Minimized) Then
                                    If (pWinDialogForm.Left + tWidth) < overallDisplayBounds.Right And (pWinDialogForm.Top + tHeight) < overallDisplayBounds.Bottom Then
                                        pWinDialogForm.Size = New Size(tWidth, tHeight)
                                    End If
                                End If
                            End If
                        End If
                        ' Splitter distances are applied last, after any size change, from the
                        ' lists filled in control-tree order.
                        If pResetDataGridViewLayout Then
                            ' need to change the positions of the splitcontainers
                            For i As Integer = 0 To tSplitContainers.Count - 1
                                CType(tSplitContainers(i), SplitContainer).SplitterDistance = CInt(tSplitterDistances(i))
                            Next
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If
            End With
        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load Dialog Settings - " & ex.Message)
            End If
            If Not pBF Is Nothing Then pBF.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reading counterpart of the save walk, with the same depth-first order. Any failure or
    ''' exception stops the walk and returns False.
    ''' </summary>
    Private Function CheckControlsForItemsToLoad(pControlCollection As Form.ControlCollection,
                                                 ByRef pSplitContainers As ArrayList, ByRef pSplitterDistances As ArrayList,
                                                 pBf As IO.BinaryReader, pResetDataGridViewLayout As Boolean) As Boolean
        Try
            For Each tControl As Control In pControlCollection
                If Not CheckForDataGridViewAndSplitContainerToLoad(tControl, pSplitContainers, pSplitterDistances, pBf, pResetDataGridViewLayout) Then
                    Return False
                End If
                If tControl.Controls.Count > 0 Then
                    If Not CheckControlsForItemsToLoad(tControl.Controls, pSplitContainers, pSplitterDistances, pBf, pResetDataGridViewLayout) Then
                        Return False
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same walk for nested control collections, reached through the recursion above.
    ''' </summary>
    Private Function CheckControlsForItemsToLoad(pControlCollection As Control.ControlCollection,
                                                 ByRef pSplitContainers As ArrayList, ByRef pSplitterDistances As ArrayList,
                                                 pBf As IO.BinaryReader, pResetDataGridViewLayout As Boolean) As Boolean
        Try
            For Each tControl As Control In pControlCollection
                If Not CheckForDataGridViewAndSplitContainerToLoad(tControl, pSplitContainers, pSplitterDistances, pBf, pResetDataGridViewLayout) Then
                    Return False
                End If
                If tControl.Controls.Count > 0 Then
                    If Not CheckControlsForItemsToLoad(tControl.Controls, pSplitContainers, pSplitterDistances, pBf, pResetDataGridViewLayout) Then
                        Return False
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Dispatches to the DataGridView or SplitContainer reader; any other control consumes nothing
    ''' from the stream.
    ''' </summary>
    Private Function CheckForDataGridViewAndSplitContainerToLoad(pControl As Control, ByRef pSplitContainers As ArrayList, ByRef pSplitterDistances As ArrayList,
                                                                pBf As IO.BinaryReader, pResetDataGridViewLayout As Boolean) As Boolean
        If TypeOf pControl Is DataGridView Then
            If Not ReadDataGridViewLayoutRecord(CType(pControl, DataGridView), pBf, pResetDataGridViewLayout) Then
                Return False
            End If
        ElseIf TypeOf pControl Is SplitContainer Then
            If Not ReadSplitContainerLayoutRecord(CType(pControl, SplitContainer), pSplitContainers, pSplitterDistances, pBf, pResetDataGridViewLayout) Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' SplitContainer record: type byte, SplitterDistance as Int32, then the end key for this
    ''' record type.
    ''' </summary>
    Private Function SaveSplitContainerLayout(pSplitContainer As SplitContainer, pBF As IO.BinaryWriter) As Boolean
        If pSplitContainer Is Nothing Then
            Return False
        End If
        Try
            With pBF
                .Write(CByte(eRecordType.recSplitContainerSettings))
                .Write(pSplitContainer.SplitterDistance)
                .Write(CInt(eEndRecordType.recSplitContainerSettings))
            End With
            Return True
        Catch ex As Exception
            If Not pBF Is Nothing Then
                pBF.Close()
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Collects each column's width and display index, by column index, and writes them as a
    ''' DataGridView record. A grid with no columns still writes a record, with two empty arrays, so
    ''' the loader stays aligned.
    ''' </summary>
    Private Function SaveDataGridViewLayout(pDataGridView As DataGridView, pBF As IO.BinaryWriter) As Boolean
        Dim tColumnCount As Integer
        If pDataGridView Is Nothing Then
            Return False
        End If
        tColumnCount = pDataGridView.ColumnCount
        If tColumnCount < 1 Then
            If Not WriteDataGridViewLayoutRecord(Nothing, Nothing, pBF) Then
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Save GridDataView - Invalid Record")
                End If
                Return False
            End If
            Return True
        Else
            Dim tColWidths(tColumnCount - 1) As Integer
            Dim tColDisplayIndexes(tColumnCount - 1) As Integer
            Dim tDataGridColumns As DataGridViewColumnCollection = pDataGridView.Columns
            For i As Integer = 0 To tColumnCount - 1
                Dim tDataGridColumn As DataGridViewColumn = tDataGridColumns.Item(i)
                If Not tDataGridColumn Is Nothing Then
                    tColWidths(i) = tDataGridColumn.Width
                    tColDisplayIndexes(i) = tDataGridColumn.DisplayIndex
                End If
            Next
            Try
                If Not WriteDataGridViewLayoutRecord(tColWidths, tColDisplayIndexes, pBF) Then
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Save GridDataView - Invalid Record")
                    End If
                    Return False
                End If
            Catch ex As Exception
                Debug.Print("Unable to Save DataGridViewSettings to File: " & ex.Message)
                If Not pBF Is Nothing Then
                    pBF.Close()
                End If
                Return False
            End Try
            Return True
        End If
    End Function

    ''' <summary>
    ''' DataGridView record: type byte, the widths array and the display-index array (both
    ''' count-then-values), then the end key.
    ''' </summary>
    Private Function WriteDataGridViewLayoutRecord(pColWidths() As Integer,
                                                   pColDisplayIndexes() As Integer,
                                                   pBF As IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recDataGridViewSettings))
                SaveIntegerArray(pBF, pColWidths)
                SaveIntegerArray(pBF, pColDisplayIndexes)
                .Write(CInt(eEndRecordType.recDataGridViewSettings))
            End With
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads a SplitContainer record. The distance is queued rather than applied, so it is set
    ''' after the form's size has been restored, and it is queued only when layout restore is
    ''' wanted. A different type byte returns True with that byte consumed; a wrong end key returns
    ''' False.
    ''' </summary>
    Private Function ReadSplitContainerLayoutRecord(pSplitContainer As SplitContainer, ByRef pSplitContainers As ArrayList, ByRef pSplitterDistances As ArrayList,
                                                    pBF As IO.BinaryReader, pResetDataGridViewLayout As Boolean) As Boolean
        Dim tKey As Integer
        Try
            Dim tRecordType As Byte = pBF.ReadByte
            If tRecordType = eRecordType.recSplitContainerSettings Then
                Dim tSplitterDistance As Integer

                With pBF
                    tSplitterDistance = .ReadInt32
                    ' The end key confirms that the bytes just read were a complete
                    ' split-container record.
                    tKey = .ReadInt32
                End With
                If tKey = eEndRecordType.recSplitContainerSettings Then
                    If pResetDataGridViewLayout Then
                        pSplitContainers.Add(pSplitContainer)
                        pSplitterDistances.Add(tSplitterDistance)
                    End If
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load Split Container Settings - " & ex.Message)
            End If
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads a DataGridView record and, when layout restore is wanted, applies widths and column
    ''' order at once. Missing or empty saved arrays, or a grid that now has fewer columns than were
    ''' saved, leave the grid unchanged. It still returns True, because the record itself was read.
    ''' </summary>
    Private Function ReadDataGridViewLayoutRecord(pDataGridView As DataGridView, pBF As IO.BinaryReader, pResetDataGridViewLayout As Boolean) As Boolean

        Try
            Dim tRecordType As Byte = pBF.ReadByte
            If tRecordType = eRecordType.recDataGridViewSettings Then
                Dim tColWidths() As Integer
                Dim tColDisplayIndexes() As Integer
                Dim tKey As Integer
                With pBF
                    tColWidths = LoadIntegerArray(pBF)
                    tColDisplayIndexes = LoadIntegerArray(pBF)
                    tKey = .ReadInt32
                End With
                If tKey = eEndRecordType.recDataGridViewSettings Then
                    If pResetDataGridViewLayout Then
                        With pDataGridView
                            ' need to change the widths and the display indexes
                            If tColWidths Is Nothing Then
                                Return True
                            End If
                            If tColWidths.Count = 0 Then
                                Return True
                            End If
                            If tColDisplayIndexes Is Nothing Then
                                Return True
                            End If
                            If tColDisplayIndexes.Count = 0 Then
                                Return True
                            End If
                            ' Extra columns added since the save are fine, since only the saved
                            ' count of columns is touched.
                            If .Columns.Count < tColWidths.Count Then
                                Return True
                            End If
                            ' tColumnOrder inverts the saved display indexes, mapping each display
                            ' position to the column that held it. Saved indexes 2, 0, 1 for
                            ' columns 0, 1, 2 give tColumnOrder 1, 2, 0. The loop then puts column
                            ' 1 at position 0, column 2 at 1 and column 0 at 2. The indexes must
                            ' run from 0 to count-1, or the array index fails and the load returns
                            ' False.
                            Dim tColumnOrder(tColWidths.Count - 1) As Integer
                            For i As Integer = 0 To tColWidths.Count - 1
                                tColumnOrder(tColDisplayIndexes(i)) = i
                            Next

                            ' change the actual column widths and display order
                            For tColIndex As Integer = 0 To tColWidths.Count - 1
                                Dim tColumn As DataGridViewColumn
                                tColumn = .Columns.Item(tColIndex)
                                If Not tColumn Is Nothing Then
                                    tColumn.Width = tColWidths(tColIndex)
                                End If
                                tColumn = .Columns.Item(tColumnOrder(tColIndex))
                                If Not tColumn Is Nothing Then
                                    ' DisplayIndex is set in rising order, and DataGridView shifts
                                    ' the other columns' indexes as each one moves, so each
                                    ' assignment settles one position.
                                    tColumn.DisplayIndex = tColIndex
                                End If
                            Next
                        End With
                    End If
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load GridViewSettings - " & ex.Message)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Debug helper that loads MiriLin.xml from the program's folder and prints each Row's ACT,
    ''' TITLE, start, finish and the OD and RD values to debug output. Start comes from AS, or from
    ''' ES when AS is absent; finish comes from AF, or else EF. Each is an OLE Automation date
    ''' number whose whole part counts days and whose fraction is the time of day, so .5 means noon.
    ''' CDbl parses with the current culture's decimal separator.
    ''' </summary>
    Public Sub DisplayXMLActivities()
        Dim tXMLFileName As String
        tXMLFileName = My.Application.Info.DirectoryPath & "\MiriLin.xml"
        Dim tDoc As XDocument
        tDoc = XDocument.Load(tXMLFileName)

        Dim tRows As IEnumerable(Of XElement) = tDoc.Descendants("Row")
        Dim tRowElement As XElement

        Dim tStartText As String
        Dim tFinishText As String
        Dim tStartdbl As Double
        Dim tFinishdbl As Double
        Dim tActualStart As Date
        Dim tActualFinish As Date

        For Each tRowElement In tRows

            ' VB's XML axis .Value returns Nothing when the child element is missing, which the
            ' fallback test relies on.
            tStartText = tRowElement.<AS>.Value
            If Not tStartText Is Nothing Then
                tStartdbl = CDbl(tStartText)
                tActualStart = Date.FromOADate(tStartdbl)
            Else
                tStartText = tRowElement.<ES>.Value
                If Not tStartText Is Nothing Then
                    tStartdbl = CDbl(tStartText)
                    tActualStart = Date.FromOADate(tStartdbl)
                Else
                    tActualStart = Nothing
                End If
            End If

            tFinishText = tRowElement.<AF>.Value
            If Not tFinishText Is Nothing Then
                tFinishdbl = CDbl(tFinishText)
                tActualFinish = Date.FromOADate(tFinishdbl)
            Else
                tFinishText = tRowElement.<EF>.Value
                If Not tFinishText Is Nothing Then
                    tFinishdbl = CDbl(tFinishText)
                    tActualFinish = Date.FromOADate(tFinishdbl)
                Else
                    tActualFinish = Nothing
                End If
            End If

            Debug.Print("ID:" & tRowElement.<ACT>.Value & _
                        "  Name:" & tRowElement.<TITLE>.Value & _
                        "  ActualStart:" & tActualStart & "  ActualFinish:" & tActualFinish & _
                        "  Duration:" & tRowElement.<OD>.Value & "  Remaining:" & tRowElement.<RD>.Value)
        Next
    End Sub

    ''' <summary>
    ''' Lets the user save the band search selection, proposing '&lt;project
    ''' name&gt;-BandSearchSelection.css'. The folder is the last project folder, else the default
    ''' project folder, which is set to the program's My Documents folder when empty. A missing
    ''' folder is created, with a fall back to the My Documents folder; if neither exists, the save
    ''' is abandoned with a message. A reserved Int32 0 follows the band data.
    ''' </summary>
    Public Sub SaveSearchSelectionsToFile(pBands As colBands)
        Dim tFileStream As IO.FileStream
        Dim tBf As IO.BinaryWriter
        Dim tInfo As IO.FileInfo
        Dim tResult As DialogResult
        Dim tFileName As String
        Dim tFilePath As String
        Dim tPath As String

        Dim tSaveFileDialog1 As New SaveFileDialog
        tFileName = CasProj.Name & "-BandSearchSelection.css"

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            tPath = My.Settings.DalreLiaProjectLastFilePath
            tFilePath = tPath & "\" & tFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = tPath
            End If
            tPath = My.Settings.DalreliaProjectDefaultPath
            tFilePath = tPath & "\" & tFileName
        End If

        If Not My.Computer.FileSystem.DirectoryExists(tPath) Then
            Try
                My.Computer.FileSystem.CreateDirectory(tPath)
            Catch ex As Exception
                tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            End Try
            If Not My.Computer.FileSystem.DirectoryExists(tPath) Then
                MsgBox("Invalid Save Directory:" & vbCrLf & tPath, vbInformation)
                Exit Sub
            End If
        End If

        ' The dialog starts in the chosen folder with the proposed name, and the user may pick any
        ' other path.
        tSaveFileDialog1.InitialDirectory = tPath
        tSaveFileDialog1.DefaultExt = "css"
        tSaveFileDialog1.FileName = tFileName
        tSaveFileDialog1.Filter = "Dalrelia Search Selection Files (*.css)|*.css|All Files (*.*)|*.*"

        tResult = tSaveFileDialog1.ShowDialog
        If tResult = Windows.Forms.DialogResult.OK Then
            tFileName = tSaveFileDialog1.FileName
            tInfo = My.Computer.FileSystem.GetFileInfo(tFileName)
            ' File.Create overwrites an existing file; the dialog's overwrite prompt is the only
            ' confirmation.
            tFileStream = IO.File.Create(tFileName)
            tBf = New IO.BinaryWriter(tFileStream)

            ' On failure the file created above is left in place with whatever was written.
            If Not pBands.SaveSearchSelection(tBf) Then
                MsgBox("Error Saving Search Selection", MsgBoxStyle.Critical)
            Else
                tBf.Write(0) ' not used..  reserved
            End If
            If Not tFileStream Is Nothing Then
                tFileStream.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same dialog and folder rules for the activity search selection, written by the task
    ''' collection and followed by the same reserved 0.
    ''' </summary>
    Public Sub SaveSearchSelectionsToFile(pTasks As colTasks)
        Dim tFileStream As IO.FileStream
        Dim tBf As IO.BinaryWriter
        Dim tInfo As IO.FileInfo
        Dim tResult As DialogResult
        Dim tFileName As String
        Dim tPath As String
        Dim tFilePath As String

        Dim tSaveFileDialog1 As New SaveFileDialog
        tFileName = CasProj.Name & "-ActivitySearchSelection.css"

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            tPath = My.Settings.DalreLiaProjectLastFilePath
            tFilePath = tPath & "\" & tFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = tPath
            End If
            tPath = My.Settings.DalreliaProjectDefaultPath
            tFilePath = tPath & "\" & tFileName
        End If

        If Not My.Computer.FileSystem.DirectoryExists(tPath) Then
            Try
                My.Computer.FileSystem.CreateDirectory(tPath)
            Catch ex As Exception
                tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            End Try
            If Not My.Computer.FileSystem.DirectoryExists(tPath) Then
                MsgBox("Invalid Save Directory:" & vbCrLf & tPath, vbInformation)
                Exit Sub
            End If
        End If

        tSaveFileDialog1.InitialDirectory = tPath
        tSaveFileDialog1.DefaultExt = "css"
        tSaveFileDialog1.FileName = tFileName
        tSaveFileDialog1.Filter = "Dalrelia Search Selection Files (*.css)|*.css|All Files (*.*)|*.*"

        tResult = tSaveFileDialog1.ShowDialog
        If tResult = Windows.Forms.DialogResult.OK Then
            tFileName = tSaveFileDialog1.FileName
            tInfo = My.Computer.FileSystem.GetFileInfo(tFileName)
            tFileStream = IO.File.Create(tFileName)
            tBf = New IO.BinaryWriter(tFileStream)

            If Not pTasks.SaveSearchSelection(tBf) Then
                MsgBox("Error Saving Search Selection", MsgBoxStyle.Critical)
            Else
                tBf.Write(0) ' not used..  reserved
            End If
            If Not tFileStream Is Nothing Then
                tFileStream.Close()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Combined form: writes the band selection and then the task selection into one file, with no
    ''' reserved trailer, so its layout differs from the two single files. Each failure shows its
    ''' own message, and the task part is written even when the band part failed.
    ''' </summary>
    Public Sub SaveSearchSelectionsToFile(pBands As colBands, pTasks As colTasks)
        Dim tFileStream As IO.FileStream
        Dim tBf As IO.BinaryWriter
        Dim tInfo As IO.FileInfo
        Dim tResult As DialogResult
        Dim tFileName As String
        Dim tPath As String
        Dim tFilePath As String

        Dim tSaveFileDialog1 As New SaveFileDialog
        tFileName = CasProj.Name & "-BandActivitySearchSelection.css"

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            tPath = My.Settings.DalreLiaProjectLastFilePath
            tFilePath = tPath & "\" & tFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = tPath
            End If
            tPath = My.Settings.DalreliaProjectDefaultPath
            tFilePath = tPath & "\" & tFileName
        End If

        If Not My.Computer.FileSystem.DirectoryExists(tPath) Then
            Try
                My.Computer.FileSystem.CreateDirectory(tPath)
            Catch ex As Exception
                tPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            End Try
            If Not My.Computer.FileSystem.DirectoryExists(tPath) Then
                MsgBox("Invalid Save Directory:" & vbCrLf & tPath, vbInformation)
                Exit Sub
            End If
        End If

        tSaveFileDialog1.InitialDirectory = tPath
        tSaveFileDialog1.DefaultExt = "css"
        tSaveFileDialog1.FileName = tFileName
        tSaveFileDialog1.Filter = "Dalrelia Search Selection Files (*.css)|*.css|All Files (*.*)|*.*"

        tResult = tSaveFileDialog1.ShowDialog
        If tResult = Windows.Forms.DialogResult.OK Then
            tFileName = tSaveFileDialog1.FileName
            tInfo = My.Computer.FileSystem.GetFileInfo(tFileName)
            tFileStream = IO.File.Create(tFileName)
            tBf = New IO.BinaryWriter(tFileStream)

            If Not pBands.SaveSearchSelection(tBf) Then
                MsgBox("Error Saving Search Selection", MsgBoxStyle.Critical)
            End If
            If Not pTasks.SaveSearchSelection(tBf) Then
                MsgBox("Error Saving Search Selection", MsgBoxStyle.Critical)
            End If
            If Not tFileStream Is Nothing Then
                tFileStream.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens a search-selection file the user picks, starting in the default project folder or,
    ''' when none is set, the program's My Documents folder. The band collection then reads it. A
    ''' load error is shown with the file name, and the file is closed.
    ''' </summary>
    Public Sub LoadSearchSelectionFile(pBands As colBands)
        Dim tFileStream As IO.FileStream
        Dim tBf As IO.BinaryReader
        Dim tResult As DialogResult
        Dim tString As String

        Dim tOpenFileDialogue As New OpenFileDialog
        With tOpenFileDialogue
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tString = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            Else
                tString = My.Settings.DalreliaProjectDefaultPath
            End If
            .InitialDirectory = tString
            .DefaultExt = "css"
            .FileName = ""
            .Filter = "Dalrelia Search Selection Files (*.css)|*.css|All Files (*.*)|*.*"
            tResult = .ShowDialog()
            If tResult = DialogResult.OK Then
                If Not IO.File.Exists(.FileName) Then
                    MsgBox("Cannot Open Search Selection File: " & .FileName, MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' The file is opened and closed here; the collection only reads from the reader it
                ' is handed.
                tFileStream = IO.File.OpenRead(.FileName)
                tBf = New IO.BinaryReader(tFileStream)
                Try
                    pBands.LoadSearchSelection(tBf)
                Catch ex As Exception
                    MsgBox("Unable to Open Search Selection File:" & Chr(13) & .FileName & Chr(13) & ex.Message, MsgBoxStyle.Information)
                    tFileStream.Close()
                    Exit Sub
                End Try
                If Not tFileStream Is Nothing Then
                    tFileStream.Close()
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Same as the band overload, for the task collection's search selection.
    ''' </summary>
    Public Sub LoadSearchSelectionFile(pTasks As colTasks)
        Dim tFileStream As IO.FileStream
        Dim tBf As IO.BinaryReader
        Dim tResult As DialogResult
        Dim tString As String

        Dim tOpenFileDialogue As New OpenFileDialog
        With tOpenFileDialogue
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tString = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            Else
                tString = My.Settings.DalreliaProjectDefaultPath
            End If
            .InitialDirectory = tString
            .DefaultExt = "css"
            .FileName = ""
            .Filter = "Dalrelia Search Selection Files (*.css)|*.css|All Files (*.*)|*.*"
            tResult = .ShowDialog()
            If tResult = DialogResult.OK Then
                If Not IO.File.Exists(.FileName) Then
                    MsgBox("Cannot Open Search Selection File: " & .FileName, MsgBoxStyle.Information)
                    Exit Sub
                End If
                tFileStream = IO.File.OpenRead(.FileName)
                tBf = New IO.BinaryReader(tFileStream)
                Try
                    pTasks.LoadSearchSelection(tBf)
                Catch ex As Exception
                    MsgBox("Unable to Open Search Selection File:" & Chr(13) & .FileName & Chr(13) & ex.Message, MsgBoxStyle.Information)
                    tFileStream.Close()
                    Exit Sub
                End Try
                If Not tFileStream Is Nothing Then
                    tFileStream.Close()
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Reads the band selection and then the task selection, the order in which the combined save
    ''' writes them. An error in either stops the load and closes the file.
    ''' </summary>
    Public Sub LoadSearchSelectionFile(pBands As colBands, pTasks As colTasks)
        Dim tFileStream As IO.FileStream
        Dim tBf As IO.BinaryReader
        Dim tResult As DialogResult
        Dim tString As String

        Dim tOpenFileDialogue As New OpenFileDialog
        With tOpenFileDialogue
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tString = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            Else
                tString = My.Settings.DalreliaProjectDefaultPath
            End If
            .InitialDirectory = tString
            .DefaultExt = "css"
            .FileName = ""
            .Filter = "Dalrelia Search Selection Files (*.css)|*.css|All Files (*.*)|*.*"
            tResult = .ShowDialog()
            If tResult = DialogResult.OK Then
                If Not IO.File.Exists(.FileName) Then
                    MsgBox("Cannot Open Search Selection File: " & .FileName, MsgBoxStyle.Information)
                    Exit Sub
                End If
                tFileStream = IO.File.OpenRead(.FileName)
                tBf = New IO.BinaryReader(tFileStream)
                Try
                    pBands.LoadSearchSelection(tBf)
                    pTasks.LoadSearchSelection(tBf)
                Catch ex As Exception
                    MsgBox("Unable to Open Search Selection File:" & Chr(13) & .FileName & Chr(13) & ex.Message, MsgBoxStyle.Information)
                    tFileStream.Close()
                    Exit Sub
                End Try
                If Not tFileStream Is Nothing Then
                    tFileStream.Close()
                End If
            End If
        End With

    End Sub

End Module
