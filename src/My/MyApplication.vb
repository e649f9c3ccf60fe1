Namespace My
Partial Friend Class MyApplication

    Private Const LICENSE_PARAMETERS As String = _
        "<AuthenticatedLicenseParameters>" & _
        "  <EncryptedLicenseParameters>" & _
        "    <ProductName>DalreLia Professional V3</ProductName>" & _
        "    <RSAKeyValue>" & _
        "      <Modulus>LICENSE_RSA_MODULUS_PLACEHOLDER</Modulus>" & _
        "      <Exponent>AQAB</Exponent>" & _
        "    </RSAKeyValue>" & _
        "    <DesignSignature>LICENSE_DESIGN_SIGNATURE_PLACEHOLDER</DesignSignature>" & _
        "    <RuntimeSignature>LICENSE_RUNTIME_SIGNATURE_PLACEHOLDER</RuntimeSignature>" & _
        "    <KeyStrength>12</KeyStrength>" & _
        "    <TextEncoding>Base32</TextEncoding>" & _
        "  </EncryptedLicenseParameters>" & _
        "  <AuthenticationServerURL>http://licensing.example/Authenticate/AuthenticationService.asmx</AuthenticationServerURL>" & _
        "  <ServerRSAKeyValue>" & _
        "    <Modulus>SERVER_RSA_MODULUS_PLACEHOLDER</Modulus>" & _
        "    <Exponent>AQAB</Exponent>" & _
        "  </ServerRSAKeyValue>" & _
        "</AuthenticatedLicenseParameters>"


    Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
        'There appears to be a problem when a program is updated (new version installed)
        'The Dalrelia.lic file is not checked back in to vault
        'This can cause problems, so this line of code has been
        'moved to the shutdown event. It seems to check-in the License
        'file while the filewatcher is still interrupting the
        'process.
        moduleLicense.CheckInLicense()
        ' User settings are saved after the licence check-in has run.
        SaveUserSettings()

    End Sub

    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        Dim sProcessName As String = Process.GetCurrentProcess.ProcessName
        Dim sFileName As String

        Dim processesByName() As Process = Process.GetProcessesByName(My.Settings.DalreliaProcessName)
        ' The count includes this process when the setting names this executable, so a limit of 2
        ' lets two copies run and stops the third, which sees 3.
        If processesByName.Length > My.Settings.DalreliaMaximumInstances Then
            sMaxUsersExceeded = True
        End If
        If sMaxUsersExceeded Then
            MsgBox("You have exceeded the number of DalreLia Instances licensed." & _
                   vbNewLine & "Please contact your administrator or DalreLia Systems, LLC.")
        Else
            ' Zero matches means the configured name is not this process. The PelvaVan.vshost name
            ' is checked next so a debugger-hosted run is not reported as invalid.
            If processesByName.Length = 0 Then
                'Check if running "PelvaVan.vshost"
                processesByName = Process.GetProcessesByName("PelvaVan.vshost")
                If processesByName.Length = 0 Then
                    MsgBox("Invalid DalreLia Process Name:" & vbNewLine & _
                           My.Settings.DalreliaProcessName & vbNewLine & _
                           "Please contact your system administrator or DalreLia Systems, LLC.")
                    sDalreliaProcessNameInvalid = True
                End If
            End If
        End If
        ' Upgrade copies user settings from the previous installed version. The flag is then
        ' cleared so later starts keep the current values.
        If My.Settings.DalreliaProjectUpgradeSettings Then
            My.Settings.Upgrade()
            My.Settings.DalreliaProjectUpgradeSettings = False
        End If

        ' This is set after Upgrade so the copied value from the older version does not replace
        ' the current version number.
        My.Settings.DalreliaLastVersionRun = My.Application.Info.Version

        ' Saved settings are applied after any upgrade so they build on the upgraded values.
        SetUserSettingsFromSaved()


        Dim bVisualStyles As Boolean = My.Application.EnableVisualStyles


        ' Only the first argument is used as the file to open. With no arguments, OpenFileName
        ' keeps its existing value.
        If e.CommandLine.Count >= 1 Then
            sFileName = e.CommandLine(0)
            OpenFileName = sFileName
        End If

        ''''''''''''''''''''''''''''''''''''''
        ' License Checking
        ''''''''''''''''''''''''''''''''''''''

        ' Get license provider
        Dim DalreliaLicenseProvider As AuthenticatedLicenseProvider = New AuthenticatedLicenseProvider()
        ' Attempt to retrieve the product license, loading the parameters from
        ' a string in the code and a work order number from disk. The default
        ' behavior of this method is to validate the license; if they are not
        ' valid or a license cannot be automatically retrieved, the method will 
        ' launch a license install form and allow the user to either retrieve 
        ' another license or enter a license key.
        DalreliaLic = DalreliaLicenseProvider.GetLicense( _
            LICENSE_PARAMETERS, moduleLicense._licenseFile, True)

        '''''''''''''''''''''''''''''''''''''''''''''
        'If this line of code returns an error, then the License file from LVS is missing
        '   moduleLicense._licenseFile is returning the folder instead of the file.path + file.name
        '   Check your network sharing, especially between current user account and DOMAIN user account
        '''''''''''''''''''''''''''''''''''''''''''''
        Dim Monitor As RegistryEvaluationMonitor = _
            New RegistryEvaluationMonitor("MyEvaluationPassword")
        If Not Monitor Is Nothing Then
            If Monitor.Invalid Then
                ' Setting Cancel ends startup before the main form is created.
                e.Cancel = True
            Else
                ' A cancelled install can leave DalreliaLic as Nothing, so the dialog shows again
                ' until a licence exists or the user continues or exits.
                Do While DalreliaLic Is Nothing
                    Dim Dialog As EvaluationDialog = _
                        New EvaluationDialog(Monitor)
                    Dialog.TopMost = True
                    Select Case Dialog.ShowDialog()
                        Case EvaluationDialogResult.ContinueEvaluation
                            bValidEval = True
                            Exit Do
                        Case EvaluationDialogResult.ExitApplication
                            HideSplashScreen()
                            e.Cancel = True
                            Exit Do
                        Case EvaluationDialogResult.InstallLicense
                            InstallLicense()
                    End Select
                Loop
                ' ContinueEvaluation leaves the loop with no licence, so none of these product
                ' checks run and only bValidEval is set.
                If Not DalreliaLic Is Nothing Then
                    Select Case DalreliaLic.ProductInfo
                        Case "30"
                            ' Each trial code allows DaysInUse up to its own number. For "30", day
                            ' 30 is valid and day 31 is not, and the same pattern holds for 60,
                            ' 90, 120 and 365.
                            If Monitor.DaysInUse < 31 Then
                                bValidLicense = True
                            Else
                                bValidLicense = False
                            End If
                        Case "60"
                            If Monitor.DaysInUse < 61 Then
                                bValidLicense = True
                            Else
                                bValidLicense = False
                            End If
                        Case "90"
                            If Monitor.DaysInUse < 91 Then
                                bValidLicense = True
                            Else
                                bValidLicense = False
                            End If
                        Case "120"
                            If Monitor.DaysInUse < 121 Then
                                bValidLicense = True
                            Else
                                bValidLicense = False
                            End If
                        Case "365"
                            If Monitor.DaysInUse < 366 Then
                                bValidLicense = True
                            Else
                                bValidLicense = False
                            End If
                        Case "SU"
                            bValidLicense = True
                        Case "CU"
                            SettingsDalreLiaLM.Default.CheckServer = True
                            ' The setting is in minutes and the interval is in milliseconds, so 5
                            ' minutes gives 5 * 60 * 1000 = 300000.
                            ServerCheckInterval = SettingsDalreLiaLM.Default.CheckServerIntervalMinutes * 60 * 1000
                            bConcurrentUser = True

                            ' The branch below reads bValidLicense as it stands after this server
                            ' check.
                            Dim ReturnStatus As String = _
                                CheckLicenseStatus()

                            ' The next periodic server check is timed from this moment, not from
                            ' the start of the application.
                            LastCheckTime = Now
                            If bValidLicense Then
                                CheckMaxLeaseDays()
                            Else
                                ' While the stored LED date is still in the future, the licence
                                ' stays valid without the server. At or past that date the user is
                                ' prompted.
                                If SettingsDalreLiaLM.Default.LED > Now Then
                                    bValidLicense = True
                                Else
                                    Select Case MsgBox("License Not Available, Press 'NO' to Try Again Later" & vbNewLine & _
                                                       "or Press 'YES' to Open Server Settings Window?", _
                                                       MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                                                       Nothing)
                                        Case MsgBoxResult.Yes
                                            Dim LicenseStatus As New frmLicenseStatus
                                            Dim LicResult As DialogResult = LicenseStatus.ShowDialog
                                            ' Only Cancel stops startup. Any other result from the
                                            ' status form lets the application continue.
                                            If LicResult = Windows.Forms.DialogResult.Cancel Then
                                                e.Cancel = True
                                            End If

                                        Case Else
                                            e.Cancel = True
                                    End Select
                                End If
                            End If
                    End Select
                End If

            End If

        Else
            e.Cancel = True
        End If


    End Sub

    ''' <summary>
    ''' This returns Nothing when the user continues an evaluation without installing a licence.
    ''' </summary>
    Public ReadOnly Property License() As AuthenticatedLicense
        Get
            Return DalreliaLic
        End Get
    End Property

    ''' <summary>
    ''' Wraps the internal license installation form. This allows the
    ''' code to specify a license.
    ''' </summary>
    Public Sub InstallLicense()
        ' Opens the default installation form, which allows the user to
        ' either retrieve a new work order or enter a license key if the
        ' automated license retrieval fails.
        Dim formInstallLicense As AuthenticatedLicenseInstallForm = _
            New AuthenticatedLicenseInstallForm()
        ' Retrieve the license modally,
        ' assigning the result to the license property.
        DalreliaLic = _
            formInstallLicense.ShowDialog(moduleLicense._licenseFile, DalreliaLic)
    End Sub

    Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance

    End Sub
End Class
End Namespace
