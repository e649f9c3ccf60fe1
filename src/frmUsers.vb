''' <summary>
''' Edits either the project's users or the users of one band, depending on which constructor built
''' the window. Load fills the list view, and each item's Tag holds the object being edited: a clone
''' of a cUserForProject in project mode, or a working cUserOfBand in band mode. The display, edit
''' and save routines all branch on the Tag's type. The edit handlers write straight into the Tag,
''' and OK copies the Tags into the project (SaveProjectUsers) or into the band (SaveBandUsers).
''' bFormLoaded stays False while code fills the controls, so the change handlers do not write the
''' displayed values back.
''' </summary>
Public Class frmUsers

    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Set only by the band constructor; it is Nothing in project mode.
    ''' </summary>
    Private mBand As cBand
    ''' <summary>
    ''' True when the window edits the users authorized for mBand (band context menu, User
    ''' Restrictions); False when it edits the project's users (Edit > Project Users).
    ''' </summary>
    Private bBandUsers As Boolean
    ''' <summary>
    ''' False while controls are set from code; every change handler exits early while it is False.
    ''' </summary>
    Private bFormLoaded As Boolean
    ''' <summary>
    ''' Project users deleted in this window; they leave the project on OK.
    ''' </summary>
    Private mDeletedUsers As New List(Of cUserForProject)

    ''' <summary>
    ''' Edits the project's users: name, password and default role. On OK the users also go to the
    ''' users file that the login reads.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        bBandUsers = False
    End Sub

    ''' <summary>
    ''' Edits which project users may work on pBand and with which role. pBandUsers True is the
    ''' band form of the window.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand, ByVal pBandUsers As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        mBand = pBand
        ' Band mode needs a band, so a Nothing band gives the project form of the window even when
        ' pBandUsers is True.
        bBandUsers = pBandUsers And pBand IsNot Nothing
    End Sub

    Private Sub frmUsers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ofMain IsNot Nothing Then
            ' Centres the window over the main form when that form exists.
            Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
            Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        End If
        ' The loops below and SaveProjectUsers need the collection to exist, even when empty.
        If mProject.UsersForProject Is Nothing Then mProject.UsersForProject = New colUsersForProject

        bFormLoaded = False
        lvwUsers.Items.Clear()
        If bBandUsers Then
            ' Every project user is listed; the checked ones are the users of the band.
            lvwUsers.CheckBoxes = True
            txtUserName.Enabled = False
            chkUsesPassword.Enabled = False
            txtPassword.Enabled = False
            btnAddUser.Visible = False
            btnDeleteUser.Visible = False
            gbxUser.Text = "Role on Band:"
            For Each lUser As cUserForProject In mProject.UsersForProject.UserList
                ' Looked up by globalID; Nothing means the project user is not yet on the band.
                Dim lBandUser As cUserOfBand = mBand.UsersOfBand.Item(lUser.globalID)
                Dim lWorkUser As cUserOfBand
                ' A user not on the band is offered their default role, which applies only if the
                ' box is then checked.
                If lBandUser Is Nothing Then
                    lWorkUser = New cUserOfBand(lUser, lUser.DefaultUserRole)
                Else
                    lWorkUser = New cUserOfBand(lUser, lBandUser.BandEditRole)
                End If
                Dim lItem As ListViewItem = AddUserItem(lWorkUser)
                lItem.Checked = lBandUser IsNot Nothing
            Next
        Else
            ' The window works on copies; nothing reaches the project before OK.
            For Each lUser As cUserForProject In mProject.UsersForProject.UserList
                ' Clones keep the same globalID, which is how SaveProjectUsers matches them back
                ' to the originals.
                AddUserItem(lUser.Clone)
            Next
        End If
        ' Selecting here raises SelectedIndexChanged, which is ignored while bFormLoaded is False,
        ' so the next line displays the user explicitly.
        If lvwUsers.Items.Count > 0 Then lvwUsers.Items(0).Selected = True
        DisplaySelectedUser()
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Columns are name, role and password Yes/No; the two empty subitems must exist before
    ''' UpdateUserItem writes SubItems(1) and (2).
    ''' </summary>
    Private Function AddUserItem(ByVal pTag As Object) As ListViewItem
        Dim lItem As New ListViewItem("")
        lItem.SubItems.Add("")
        lItem.SubItems.Add("")
        lItem.Tag = pTag
        lvwUsers.Items.Add(lItem)
        UpdateUserItem(lItem)
        Return lItem
    End Function

    ''' <summary>
    ''' The Tag's type decides the row's source: a band user shows its band role, a project user its
    ''' default role.
    ''' </summary>
    Private Sub UpdateUserItem(ByVal pItem As ListViewItem)
        If TypeOf pItem.Tag Is cUserOfBand Then
            Dim lBandUser As cUserOfBand = CType(pItem.Tag, cUserOfBand)
            pItem.Text = lBandUser.ProjectUser.Name
            pItem.SubItems(1).Text = lBandUser.BandUserRoleString
            pItem.SubItems(2).Text = IIf(lBandUser.ProjectUser.UsesPassword, "Yes", "No").ToString
        Else
            Dim lUser As cUserForProject = CType(pItem.Tag, cUserForProject)
            pItem.Text = lUser.Name
            pItem.SubItems(1).Text = lUser.DefaultUserRoleString
            pItem.SubItems(2).Text = IIf(lUser.UsesPassword, "Yes", "No").ToString
        End If
    End Sub

    Private Function SelectedItem() As ListViewItem
        If lvwUsers.SelectedItems.Count = 0 Then Return Nothing
        Return lvwUsers.SelectedItems(0)
    End Function

    ''' <summary>
    ''' Fills the edit controls from the selected item's Tag. It turns bFormLoaded off meanwhile and
    ''' restores the previous value rather than setting True, so during Load it stays False.
    ''' </summary>
    Private Sub DisplaySelectedUser()
        Dim bWasLoaded As Boolean = bFormLoaded
        bFormLoaded = False
        Dim lItem As ListViewItem = SelectedItem()
        gbxUser.Enabled = lItem IsNot Nothing
        btnDeleteUser.Enabled = lItem IsNot Nothing
        If lItem Is Nothing Then
            txtUserName.Text = ""
            txtPassword.Text = ""
            chkUsesPassword.Checked = False
            cboRole.SelectedIndex = -1
        ElseIf TypeOf lItem.Tag Is cUserOfBand Then
            Dim lBandUser As cUserOfBand = CType(lItem.Tag, cUserOfBand)
            txtUserName.Text = lBandUser.ProjectUser.Name
            chkUsesPassword.Checked = lBandUser.ProjectUser.UsesPassword
            txtPassword.Text = ""
            ' The combo's item order must match eUserRoles values; a role whose value is 2 selects
            ' the third entry.
            cboRole.SelectedIndex = CInt(lBandUser.BandEditRole)
        Else
            Dim lUser As cUserForProject = CType(lItem.Tag, cUserForProject)
            txtUserName.Text = lUser.Name
            chkUsesPassword.Checked = lUser.UsesPassword
            txtPassword.Text = lUser.Password
            ' Password entry is enabled only for users who use a password; band mode disables it
            ' at Load and never shows the password.
            txtPassword.Enabled = lUser.UsesPassword
            cboRole.SelectedIndex = CInt(lUser.DefaultUserRole)
        End If
        bFormLoaded = bWasLoaded
    End Sub

    Private Sub lvwUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwUsers.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        DisplaySelectedUser()
    End Sub

    Private Sub txtUserName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.Validated
        If Not bFormLoaded Then Exit Sub
        Dim lItem As ListViewItem = SelectedItem()
        ' Only project users can be renamed; band items skip this.
        If lItem Is Nothing OrElse Not TypeOf lItem.Tag Is cUserForProject Then Exit Sub
        Dim lName As String = txtUserName.Text.Trim
        ' An empty name is refused by restoring the stored name.
        If lName = "" Then
            txtUserName.Text = CType(lItem.Tag, cUserForProject).Name
            Exit Sub
        End If
        ' Names identify users at login, so two users cannot share one.
        For Each lOther As ListViewItem In lvwUsers.Items
            ' Clashes are checked against the other rows' displayed names, which include edits not
            ' yet saved.
            If Not lOther.Equals(lItem) AndAlso lOther.Text = lName Then
                MsgBox("A User named " & lName & " already exists", MsgBoxStyle.Information)
                txtUserName.Text = CType(lItem.Tag, cUserForProject).Name
                Exit Sub
            End If
        Next
        ' The trimmed name goes into the copy only; the project sees it on OK.
        CType(lItem.Tag, cUserForProject).Name = lName
        UpdateUserItem(lItem)
    End Sub

    Private Sub chkUsesPassword_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUsesPassword.CheckedChanged
        If Not bFormLoaded Then Exit Sub
        Dim lItem As ListViewItem = SelectedItem()
        If lItem Is Nothing OrElse Not TypeOf lItem.Tag Is cUserForProject Then Exit Sub
        CType(lItem.Tag, cUserForProject).UsesPassword = chkUsesPassword.Checked
        txtPassword.Enabled = chkUsesPassword.Checked
        UpdateUserItem(lItem)
    End Sub

    Private Sub txtPassword_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.Validated
        If Not bFormLoaded Then Exit Sub
        Dim lItem As ListViewItem = SelectedItem()
        If lItem Is Nothing OrElse Not TypeOf lItem.Tag Is cUserForProject Then Exit Sub
        ' The password is kept even when UsesPassword is off.
        CType(lItem.Tag, cUserForProject).Password = txtPassword.Text
    End Sub

    Private Sub cboRole_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRole.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        ' DisplaySelectedUser sets -1 when nothing is selected; that must not be stored as a role.
        If cboRole.SelectedIndex < 0 Then Exit Sub
        Dim lItem As ListViewItem = SelectedItem()
        If lItem Is Nothing Then Exit Sub
        If TypeOf lItem.Tag Is cUserOfBand Then
            ' The band role stays on the working object and reaches the band on OK only if the row
            ' is checked.
            CType(lItem.Tag, cUserOfBand).BandEditRole = CType(cboRole.SelectedIndex, eUserRoles)
        Else
            CType(lItem.Tag, cUserForProject).DefaultUserRole = CType(cboRole.SelectedIndex, eUserRoles)
        End If
        UpdateUserItem(lItem)
    End Sub

    Private Sub btnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click
        Dim lUser As New cUserForProject(eUserRoles.ViewOnly)
        ' Numbering starts at count + 1 and rises until no row has the name; with rows "A", "New
        ' User 3" and "B" it tries "New User 3", then takes "New User 4".
        Dim lNumber As Integer = lvwUsers.Items.Count + 1
        lUser.Name = "New User " & lNumber.ToString
        Dim bNameUsed As Boolean = True
        Do While bNameUsed
            bNameUsed = False
            For Each lOther As ListViewItem In lvwUsers.Items
                If lOther.Text = lUser.Name Then bNameUsed = True
            Next
            If bNameUsed Then
                lNumber += 1
                lUser.Name = "New User " & lNumber.ToString
            End If
        Loop
        Dim lItem As ListViewItem = AddUserItem(lUser)
        ' Clearing first leaves the new row as the only selection, so SelectedItem returns it.
        lvwUsers.SelectedItems.Clear()
        lItem.Selected = True
        DisplaySelectedUser()
        txtUserName.Focus()
        txtUserName.SelectAll()
    End Sub

    ''' <summary>
    ''' A user who is assigned to a band or owns the project stays.
    ''' </summary>
    Private Sub btnDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteUser.Click
        Dim lItem As ListViewItem = SelectedItem()
        If lItem Is Nothing OrElse Not TypeOf lItem.Tag Is cUserForProject Then Exit Sub
        Dim lUser As cUserForProject = CType(lItem.Tag, cUserForProject)
        ' A user added in this window has no project entry yet, so it is only dropped from the
        ' list.
        Dim lProjectUser As cUserForProject = mProject.UsersForProject.Item(lUser.globalID)
        If lProjectUser IsNot Nothing Then
            If mProject.Bands.UserIsAssignedToBand(lProjectUser) Then
                MsgBox("User is Assigned to Band - Cannot Delete: " & vbCrLf & lUser.Name, MsgBoxStyle.Information)
                Exit Sub
            End If
            If mProject.ProjectOwnerUser IsNot Nothing AndAlso mProject.ProjectOwnerUser.globalID = lUser.globalID Then
                MsgBox("User is Project Owner - Cannot Delete: " & vbCrLf & lUser.Name, MsgBoxStyle.Information)
                Exit Sub
            End If
            ' The project's own object is recorded, since SaveProjectUsers removes by that object.
            mDeletedUsers.Add(lProjectUser)
        End If
        lvwUsers.Items.Remove(lItem)
        ' Selects the first remaining row; DisplaySelectedUser clears the controls when none is
        ' left.
        If lvwUsers.Items.Count > 0 Then lvwUsers.Items(0).Selected = True
        DisplaySelectedUser()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Raises Validated on the control being edited, so a name or password typed but not yet
        ' left is written to its Tag before saving.
        Me.ValidateChildren()
        If bBandUsers Then
            SaveBandUsers()
        Else
            SaveProjectUsers()
        End If
        ' The restrictions follow the new users and roles at once.
        If mProject.sProjectRestrictEditing Then mProject.CheckForRestrictedEditing()
        ' Cancel closes without this, so the caller sees that nothing was saved.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The copies edited here are written into the project's users (same GUIDs, so band
    ''' assignments stay), deleted users leave, and the users file the login reads takes the same
    ''' users.
    ''' </summary>
    Private Sub SaveProjectUsers()
        Dim lUsers As colUsersForProject = mProject.UsersForProject
        ' Deleted users leave before the edited ones are merged.
        For Each lDeleted As cUserForProject In mDeletedUsers
            lUsers.Remove(lDeleted)
        Next
        For Each lItem As ListViewItem In lvwUsers.Items
            Dim lEdited As cUserForProject = CType(lItem.Tag, cUserForProject)
            Dim lUser As cUserForProject = lUsers.Item(lEdited.globalID)
            If lUser Is Nothing Then
                ' A user new in this window joins the project as the edited object itself.
                lUsers.Add(lEdited)
            Else
                ' An existing user keeps its object and GUID, so band assignments that refer to it
                ' stay valid.
                lUsers.RenameUser(lUser, lEdited.Name)
                lUser.Password = lEdited.Password
                lUser.UsesPassword = lEdited.UsesPassword
                lUser.DefaultUserRole = lEdited.DefaultUserRole
            End If
            ' Every listed user is pushed to the login list, changed or not.
            UpdateLoginUser(lEdited)
        Next
        For Each lDeleted As cUserForProject In mDeletedUsers
            sDalreliaUsers.Remove(lDeleted)
        Next
        ' The login file is written once, after all adds and removals.
        sDalreliaUsers.SaveUsersToFile()
    End Sub

    ''' <summary>
    ''' The login list (sDalreliaUsers) holds a copy of each project user under the same GUID.
    ''' </summary>
    Private Sub UpdateLoginUser(ByVal pUser As cUserForProject)
        Dim lLoginUser As cUserForProject = sDalreliaUsers.Item(pUser.globalID)
        If lLoginUser Is Nothing Then
            ' A login user of the same name but another GUID gives way to the project user.
            Dim lSameName As cUserForProject = sDalreliaUsers.UserWithName(pUser.Name)
            ' Removing the other-GUID entry first leaves a single login user with this name.
            If lSameName IsNot Nothing Then sDalreliaUsers.Remove(lSameName)
            ' A clone, so the login list and the project do not share one object.
            sDalreliaUsers.Add(pUser.Clone)
        Else
            sDalreliaUsers.RenameUser(lLoginUser, pUser.Name)
            lLoginUser.Password = pUser.Password
            lLoginUser.UsesPassword = pUser.UsesPassword
            lLoginUser.DefaultUserRole = pUser.DefaultUserRole
        End If
    End Sub

    ''' <summary>
    ''' Checked users become (or stay) users of the band with the role shown; unchecked users
    ''' leave it, unless they have the band checked out.
    ''' </summary>
    Private Sub SaveBandUsers()
        Dim lBandUsers As colUsersOfBand = mBand.UsersOfBand
        For Each lItem As ListViewItem In lvwUsers.Items
            Dim lWorkUser As cUserOfBand = CType(lItem.Tag, cUserOfBand)
            ' Matched by the project user's globalID, the same key Load used.
            Dim lBandUser As cUserOfBand = lBandUsers.Item(lWorkUser.ProjectUser.globalID)
            If lItem.Checked Then
                If lBandUser Is Nothing Then
                    ' A new band user is built from the working object, so the list's Tag is not
                    ' placed on the band.
                    lBandUsers.Add(New cUserOfBand(lWorkUser.ProjectUser, lWorkUser.BandEditRole))
                Else
                    lBandUser.BandEditRole = lWorkUser.BandEditRole
                End If
            ElseIf lBandUser IsNot Nothing Then
                ' A user with the band checked out is kept on the band even though unchecked; the
                ' message says so.
                If lBandUser.HasBandCheckedOut Then
                    MsgBox("User " & lWorkUser.ProjectUser.Name & " has the Band Checked Out and stays a User of the Band", MsgBoxStyle.Information)
                Else
                    lBandUsers.Remove(lBandUser)
                End If
            End If
        Next
    End Sub

End Class
