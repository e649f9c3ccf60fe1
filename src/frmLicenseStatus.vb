Imports MelvaZo
Imports System.timespan
Imports System.Net.Sockets

''' <summary>
''' Shows the installed license and, for concurrent-user licenses, checks status with a license
''' server and renews or cancels a lease. The license's ProductInfo code picks the type text, and
''' only the "CU" code turns on the server controls. UpdateLicense works out bValidLicense and
''' bValidEval from the evaluation monitor's days in use and the server's replies. The lease end
''' date is kept in SettingsDalreLiaLM.Default.LED. Paint copies the shared flags into the display
''' controls. Closing returns DialogResult OK or Cancel from bValidLicense, and the Close button
''' also accepts an unexpired stored lease.
''' </summary>
Public Class frmLicenseStatus

#Region "Form Handling"

    Public Sub New()
        InitializeComponent()
        ' Every server and lease control starts disabled; only the "CU" case below turns them back
        ' on.
        txtLicenseType.ReadOnly = True
        btnCheckServer.Enabled = False
        DalreliaLic = My.Application.License
        txtTcpAddress.Enabled = False
        txtPort.Enabled = False
        txtServerCheckInterval.Enabled = False
        txtServerTime.Enabled = False
        dtpLeaseExpiration.Enabled = False
        btnRenewLease.Enabled = False
        btnCancelLease.Enabled = False
        ' With no license object the form shows the evaluation text and leaves the server controls
        ' off.
        If Not DalreliaLic Is Nothing Then
            txtProductKey.Text = DalreliaLic.LicenseKey
            Select Case DalreliaLic.ProductInfo
                Case "30"
                    txtLicenseType.Text = "30 Day License"
                Case "60"
                    txtLicenseType.Text = "60 Day License"
                Case "90"
                    txtLicenseType.Text = "90 Day License"
                Case "120"
                    txtLicenseType.Text = "120 Day License"
                Case "SU"
                    txtLicenseType.Text = "DalreLia Professional Single User License"
                Case "CU"
                    txtLicenseType.Text = "DalreLia Professional Concurrent-User License"
                    ' The flag set here is what lets the constructor call UpdateLicense further
                    ' down.
                    bConcurrentUser = True
                    txtTcpAddress.Enabled = True
                    txtPort.Enabled = True
                    dtpLeaseExpiration.Enabled = True
                    btnRenewLease.Enabled = True
                    btnCheckServer.Enabled = True
                Case Else
                    txtLicenseType.Text = "Unknown"
                    ' Any code not matched above is shown as Unknown, and the type box is greyed
                    ' out.
                    txtLicenseType.Enabled = False
            End Select
        Else
            txtLicenseType.Text = "30 Day Evaluation"
        End If
        txtTcpAddress.Text = SettingsDalreLiaLM.Default.TcpAddress
        txtPort.Text = SettingsDalreLiaLM.Default.PortAddress
        ' The server is contacted only when both a stored address and a stored port exist and the
        ' license is concurrent-user; otherwise the form shows only what the constructor filled
        ' in.
        If Not txtTcpAddress.Text = "" And Not txtPort.Text = "" Then
            If bConcurrentUser = True Then
                UpdateLicense()
            End If
        End If
        btnClose.Focus()

    End Sub

    ''' <summary>
    ''' Puts the server's GETDATETIME reply into the license type box and shows the connection
    ''' status in the caption; any exception is ignored.
    ''' </summary>
    Private Sub btnGetTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            txtLicenseType.Text = SendMessage1("GETDATETIME", "")

            Me.Text = moduleLicense.sServerConnectionStatus
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the key, the caption and both groups first, so a failed evaluation check leaves them
    ''' empty. It then sets the validity flags for each license code and, for "CU", fills in the
    ''' lease controls from the server's replies.
    ''' </summary>
    Protected Sub UpdateLicense()
        Dim LE As DateTime

        txtProductKey.Enabled = Not DalreliaLic Is Nothing
        txtProductKey.Text = ""
        gbxConcurrentUser.Enabled = False
        gbxLeaseUser.Enabled = False
        Me.Text = ""
        Dim evalCheck As New RegistryEvaluationMonitor("MyEvaluationPassword")
        If Not evalCheck Is Nothing Then
            ' An invalid evaluation record makes both the license and the evaluation invalid,
            ' whatever license is installed.
            If evalCheck.Invalid = True Then
                bValidEval = False
                bValidLicense = False
                Exit Sub
            End If
            If Not DalreliaLic Is Nothing Then
                txtProductKey.Text = DalreliaLic.LicenseKey
                Select Case DalreliaLic.ProductInfo
                    Case "30"
                        txtLicenseType.Text = "30 Day License"
                        ' Timed licenses count up to and including their limit: a 30-day license
                        ' is valid at 30 days in use and invalid at 31. The 60, 90 and 120 cases
                        ' work the same way.
                        If evalCheck.DaysInUse <= 30 Then
                            bValidLicense = True
                        Else
                            bValidLicense = False
                        End If
                    Case "60"
                        txtLicenseType.Text = "60 Day License"
                        If evalCheck.DaysInUse <= 60 Then
                            bValidLicense = True
                        Else
                            bValidLicense = False
                        End If
                    Case "90"
                        txtLicenseType.Text = "90 Day License"
                        If evalCheck.DaysInUse <= 90 Then
                            bValidLicense = True
                        Else
                            bValidLicense = False
                        End If
                    Case "120"
                        txtLicenseType.Text = "120 Day License"
                        If evalCheck.DaysInUse <= 120 Then
                            bValidLicense = True
                        Else
                            bValidLicense = False
                        End If
                    Case "SU"
                        txtLicenseType.Text = "DalreLia Professional Single User License"
                        ' A single-user license is valid regardless of days in use.
                        bValidLicense = True
                    Case "CU"
                        bConcurrentUser = True
                        txtTcpAddress.Enabled = True
                        txtPort.Enabled = True
                        btnRenewLease.Enabled = True
                        btnCheckServer.Enabled = True
                        gbxConcurrentUser.Enabled = True
                        gbxLeaseUser.Enabled = True
                        txtLicenseType.Text = "DalreLia Professional Concurrent-User License"
                        txtLicenseStatus.Text = CheckLicenseStatus()
                        ' This reads bValidLicense as it stands after CheckLicenseStatus, and that
                        ' value decides whether lease dates are offered.
                        If bValidLicense = True Then
                            CheckMaxLeaseDays()
                            If MaxLeaseDays > 0 Then
                                dtpLeaseExpiration.Enabled = True
                                LE = Now
                                ' The picker allows tomorrow through MaxLeaseDays from now and
                                ' defaults to one day before the end. For example, with 7 days the
                                ' range is now+1 to now+7 and the value is now+6; with 1 day the
                                ' minimum, maximum and value are all now+1.
                                dtpLeaseExpiration.MinDate = LE.AddDays(1)
                                dtpLeaseExpiration.MaxDate = LE.AddDays(MaxLeaseDays)
                                If MaxLeaseDays > 1 Then
                                    dtpLeaseExpiration.Value = LE.AddDays(MaxLeaseDays - 1)
                                Else
                                    dtpLeaseExpiration.Value = LE.AddDays(1)
                                End If
                                btnRenewLease.Enabled = True
                            Else
                                dtpLeaseExpiration.Enabled = False
                                btnRenewLease.Enabled = False
                            End If
                            txtMLD.Text = MaxLeaseDays.ToString
                        Else
                            txtMLD.Text = "0"
                            dtpLeaseExpiration.Enabled = False
                            btnRenewLease.Enabled = False
                        End If
                        Me.Text = moduleLicense.sServerConnectionStatus
                        ' Shows the stored lease end, which is independent of the server check
                        ' above.
                        txtLE.Text = SettingsDalreLiaLM.Default.LED.ToString
                    Case Else
                        txtLicenseType.Text = "Unknown"
                        txtLicenseType.Enabled = False

                End Select
            Else
                txtLicenseType.Text = "30 Day Evaluation"
                ' Without a license, activities are capped at 100. The evaluation is valid for up
                ' to 30 days in use, and bValidLicense stays False in every case.
                DalreliaMaximumActivities = 100
                If evalCheck.DaysInUse > 30 Then
                    bValidEval = False
                Else
                    bValidEval = True
                End If
                bValidLicense = False
            End If
        Else
            txtLicenseType.Text = "30 Day Evaluation"
            DalreliaMaximumActivities = 100
            bValidEval = False
            bValidLicense = False
        End If
    End Sub

    Private Sub btnInstallLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstallLicense.Click
        ' Installs the license, then re-reads the validity so the fields and flags match it.
        My.Application.InstallLicense()
        UpdateLicense()
    End Sub

    Private Sub txtTcpAddress_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTcpAddress.Validated
        ' Saved as soon as the field validates, so the next constructor run reads the new address.
        SettingsDalreLiaLM.Default.TcpAddress = txtTcpAddress.Text
        SettingsDalreLiaLM.Default.Save()
    End Sub

    Private Sub txtPort_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPort.Validated
        SettingsDalreLiaLM.Default.PortAddress = txtPort.Text
        SettingsDalreLiaLM.Default.Save()
    End Sub

    ''' <summary>
    ''' The Close button may set bValidLicense to True for an unexpired lease before it calls Close,
    ''' so this handler then keeps OK. Closing by other means uses the flag alone.
    ''' </summary>
    Private Sub frmClient_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not bValidLicense = True Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Runs the same status and lease-range steps as the "CU" path in UpdateLicense. The difference
    ''' is that the caption shows "Not Connected" when the license is not valid.
    ''' </summary>
    Private Sub btnCheckServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckServer.Click
        Dim LE As DateTime
        txtLicenseStatus.Text = CheckLicenseStatus()
        Me.Text = moduleLicense.sServerConnectionStatus
        If bValidLicense = True Then
            CheckMaxLeaseDays()
            If MaxLeaseDays > 0 Then
                dtpLeaseExpiration.Enabled = True
                LE = Now
                dtpLeaseExpiration.MinDate = LE.AddDays(1)
                dtpLeaseExpiration.MaxDate = LE.AddDays(MaxLeaseDays)
                If MaxLeaseDays > 1 Then
                    dtpLeaseExpiration.Value = LE.AddDays(MaxLeaseDays - 1)
                Else
                    dtpLeaseExpiration.Value = LE.AddDays(1)
                End If
                btnRenewLease.Enabled = True
            Else
                dtpLeaseExpiration.Enabled = False
                btnRenewLease.Enabled = False
            End If
            ' The caption is set again so it shows the status left after CheckMaxLeaseDays.
            Me.Text = moduleLicense.sServerConnectionStatus
            txtMLD.Text = MaxLeaseDays.ToString
        Else
            Me.Text = "Not Connected"
            txtMLD.Text = "0"
            dtpLeaseExpiration.Enabled = False
            btnRenewLease.Enabled = False
        End If
    End Sub

#Region "Server Communications"

    ''' <summary>
    ''' Returns False when the call throws or when the server clock differs from the local clock by
    ''' more than 15 minutes either way. For example, server 10:20 against local 10:00 is 20
    ''' minutes, which sets the timeout flag and shows red text. Within 15 minutes the flag is
    ''' cleared and ServerDateTime is reset to MinValue. A reply that is not a date returns True and
    ''' leaves the flag as it was.
    ''' </summary>
    Private Function GetDateTime() As Boolean

        Try
            txtLicenseType.Text = SendMessage1("GETDATETIME", "")
            Me.Text = moduleLicense.sServerConnectionStatus
            If IsDate(txtLicenseType.Text) Then
                ServerDateTime = CDate(txtLicenseType.Text)
                Dim timeSinceUpdate As TimeSpan
                timeSinceUpdate = ServerDateTime.Subtract(Now)
                If Math.Abs(timeSinceUpdate.TotalMinutes) > 15 Then
                    ServerStatusCheckTimeout = True
                    txtLicenseType.ForeColor = Drawing.Color.Red
                    Return False
                Else
                    ServerStatusCheckTimeout = False
                    txtLicenseType.ForeColor = Drawing.Color.Black
                    ServerDateTime = DateTime.MinValue
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

    Private Sub btnRenewLease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenewLease.Click
        Dim LED As DateTime

        LED = dtpLeaseExpiration.Value.Date
        ' The lease ends on the chosen date at the current time of day. For example, picking the
        ' 5th at 14:30 gives the 5th at 14:30.
        LED = LED.Add(TimeOfDay.TimeOfDay)

        txtLicenseStatus.Text = RenewLease(LED)
        Me.Text = moduleLicense.sServerConnectionStatus
        ' The stored lease end is read after RenewLease and shown here.
        txtLE.Text = SettingsDalreLiaLM.Default.LED.ToString
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If bValidLicense Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' A stored lease that has not expired lets the form return OK even when the server
            ' check failed, and it also marks the license valid.
            If SettingsDalreLiaLM.Default.LED > Now Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                bValidLicense = True
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If
        Me.Close()
    End Sub

    Private Sub frmLicenseStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        btnClose.Focus()
    End Sub

    Private Sub btnCancelLease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelLease.Click
        Dim sString As String

        ' A reply containing "ForcedCheckInPending" means the check-in is queued until the program
        ' exits; any other reply is reported as an error.
        sString = SendMessage1("CHECKINFORCEREQUEST", "")
        If sString.Contains("ForcedCheckInPending") Then
            txtLicenseStatus.Text = "Lease Checkin Pending Program Exit"
        Else
            txtLicenseStatus.Text = "Lease Checkin Error"
        End If
        ' Whatever the reply, the license is marked invalid and the stored lease is reset to
        ' MinValue. Paint then disables Cancel Lease, and the Close button returns Cancel.
        bValidLicense = False
        Me.Text = sServerConnectionStatus
        SettingsDalreLiaLM.Default.LED = DateTime.MinValue
        SettingsDalreLiaLM.Default.Save()
        txtLE.Text = SettingsDalreLiaLM.Default.LED.ToString

    End Sub

    Private Sub frmLicenseStatus_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Cancel Lease is enabled only while the shown lease end parses as a date later than now.
        ' A MinValue date parses but is in the past, so the button is disabled.
        If IsDate(txtLE.Text) Then
            If CDate(txtLE.Text) > Now Then
                If btnCancelLease.Enabled = False Then
                    btnCancelLease.Enabled = True
                End If
            Else
                If btnCancelLease.Enabled = True Then
                    btnCancelLease.Enabled = False
                End If
            End If
        Else
            If btnCancelLease.Enabled = True Then
                btnCancelLease.Enabled = False
            End If
        End If

        ' The shared flags and timings are copied into the display controls on every repaint, so
        ' those controls show them as of the most recent paint.
        chkValidLicense.Checked = bValidLicense
        chkConcurrentUser.Checked = bConcurrentUser
        chkServerTimeout.Checked = ServerStatusCheckTimeout
        txtServerCheckInterval.Text = ServerCheckInterval.ToString
        txtServerTime.Text = LastCheckTime.ToString

    End Sub

End Class
