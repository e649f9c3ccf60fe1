Public Class frmDalreliaProcesses
    Dim mPrintZones As colPrintZones
    Dim mDalreliaProcessName As String
    Dim mMachineName As String = ""
    Public Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Retrieve the connected Dalrelia Process Name
        mDalreliaProcessName = My.Settings.DalreliaProcessName
        ' The first listing uses the saved name on the local machine.
        LoadProcessListView()
    End Sub
    Private Sub LoadProcessListView()
        Dim oListItem As ListViewItem
        Dim objProcess As Process
        Dim arProcesses() As Process
        Dim strProcessName As String
        Try
            'Update the screen cursor
            Cursor = Cursors.WaitCursor
            ' Get the Current Process Name
            strProcessName = Process.GetCurrentProcess.ProcessName
            ' Update the Form Caption
            Me.Text = "Process Diagnostics: " & strProcessName
            ' An empty machine name lists local processes only.
            If mMachineName = "" Then
                arProcesses = Process.GetProcessesByName(mDalreliaProcessName)
            Else
                arProcesses = Process.GetProcessesByName(mDalreliaProcessName, mMachineName)
            End If

            If arProcesses Is Nothing Then
                ' Update the Numbers Found
                lblProcessesFound.Text = "Processes Found:0"
            Else
                ' Update the Numbers Found
                lblProcessesFound.Text = "Processes Found:" & arProcesses.Count
            End If
            'Clear the ListView
            lvwProcesses.Items.Clear()
            ' Each row's subitems must follow the column order set in the designer: ID, session,
            ' name, machine, private memory, paged memory, priority, start time, responding.
            ' Priority, start time and responding are left blank when they cannot be read, for
            ' example on a remote machine or a process without access rights. If any other
            ' property throws, the catch ends the loop, so the rows added so far stay and the
            ' rest are skipped.
            For Each objProcess In arProcesses
                ' Add the Process ID
                oListItem = lvwProcesses.Items.Add(objProcess.Id.ToString)
                ' Add the Session ID
                oListItem.SubItems.Add(objProcess.SessionId.ToString)

                ' Add the Process Name
                oListItem.SubItems.Add(objProcess.ProcessName)

                oListItem.SubItems.Add(objProcess.MachineName)

                ' The Memory Used
                oListItem.SubItems.Add(objProcess.PrivateMemorySize64.ToString)
                oListItem.SubItems.Add(objProcess.PagedSystemMemorySize64.ToString)
                oListItem.SubItems.Add(ReadOrBlank(Function() objProcess.PriorityClass.ToString))
                oListItem.SubItems.Add(ReadOrBlank(Function() objProcess.StartTime.ToString))
                oListItem.SubItems.Add(ReadOrBlank(Function() objProcess.Responding.ToString))

            Next
            lvwProcesses.Refresh()

        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' This runs after the catch as well, so the wait cursor is reset even when the listing
        ' fails.
        Cursor = Cursors.Default
    End Sub
    Private Function ReadOrBlank(ByVal reader As Func(Of String)) As String
        Try
            Return reader()
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private Sub btnGetProcesses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetProcesses.Click

        ' Retrieve the text entered into txtProcessName and txtMachineName
        mDalreliaProcessName = Me.txtProcessName.Text
        mMachineName = Me.txtMachineName.Text
        ' Load the ListView for Application Processes
        LoadProcessListView()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmDalreliaProcesses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This centres the form over ofMain, e.g. Top 100, Height 600 and this Height 423 give 100
        ' + 300 - 211.5 = 188.5, which CInt rounds to 188.
        Me.Top = CInt(ofMain.Top + ofMain.Height / 2 - Me.Height / 2)
        Me.Left = CInt(ofMain.Left + ofMain.Width / 2 - Me.Width / 2)
    End Sub

    Private Sub frmDalreliaProcesses_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        lvwProcesses.Width = Me.Width - 22
        lvwProcesses.Height = Me.Height - 154
    End Sub

    Private Sub lvwProcesses_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwProcesses.MouseClick

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Updates the DalreliaProcessName setting after the password is confirmed
        Dim lngreturn As MsgBoxResult = MsgBox("Are you sure you want to Save:" & vbCrLf & _
                                               txtProcessName.Text & vbCrLf & _
                                               "As the DalreLia Process Name?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical)
        If lngreturn = MsgBoxResult.Ok Then
            Dim lngreturn2 As DialogResult
            Dim ofLogin As New frmLogin(True)
            lngreturn2 = ofLogin.ShowDialog
            ' Only a Retry result from frmLogin counts as a correct password; any other result
            ' changes nothing.
            If lngreturn2 = Windows.Forms.DialogResult.Retry Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                ' Save the Process Name
                My.Settings.DalreliaProcessName = txtProcessName.Text
                MsgBox("The DalreLia Process Name has been Changed to :" & txtProcessName.Text, MsgBoxStyle.Information)

            Else
                MsgBox("Invalid Password, No changes were made", MsgBoxStyle.Exclamation)

            End If

        End If
    End Sub
End Class
