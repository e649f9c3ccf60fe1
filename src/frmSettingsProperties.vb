''' <summary>
''' Shows a project's settings in a grid that can be filtered by group, and saves the rows on show
''' to a text file. Load builds a DataTable with CreateSettingsTable, wraps it in a DataView bound
''' to dgvSettings, and only then selects the first group. The group combo changes the view's
''' RowFilter, and bFormLoaded keeps that handler idle until the view exists. Export writes the
''' filtered view, so it saves only the group currently shown. Dialog settings are loaded from file
''' on Load and saved on closing.
''' </summary>
Public Class frmSettingsProperties

    Private mProject As cDalreliaProject
    ''' <summary>
    ''' One row per setting: the group it belongs to, its name, its value and its type.
    ''' </summary>
    Private mTableSettings As DataTable
    ''' <summary>
    ''' Stays False until dgvSettings has its DataView, because cboGroup_SelectedIndexChanged casts
    ''' the DataSource to DataView.
    ''' </summary>
    Private bFormLoaded As Boolean

    ''' <summary>
    ''' Edit > Project Settings: a read-only table of the project's settings (its own flags, the
    ''' chart, the default class and the calendar display properties) and the user settings.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
    End Sub

    Private Sub frmSettingsProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ofMain IsNot Nothing Then
            ' Centres the dialog over ofMain. For example, with ofMain at Top 100 and Height 600
            ' and this dialog 300 high, the top is 100 + 300 - 150 = 250.
            Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
            Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        End If
        LoadDialogSettingsFromFile(Me, True, True, True)
        Me.Text = "P:" & mProject.ID.ToString & "-Project Settings"

        mTableSettings = CreateSettingsTable(mProject)
        dgvSettings.DataSource = New DataView(mTableSettings)
        bFormLoaded = True
        ' This comes after bFormLoaded is set so that the change handler can run. Any index of 0
        ' or less clears the filter, so every group is shown.
        cboGroup.SelectedIndex = 0
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' Reads the settings of pProject into a table. Project settings are its public fields of
    ''' simple types (the display and editing flags); the chart, class and calendar groups are the
    ''' readable properties of simple types of those objects.
    ''' </summary>
    Friend Shared Function CreateSettingsTable(ByVal pProject As cDalreliaProject) As DataTable
        Dim lTable As New DataTable("Settings")
        lTable.Columns.Add("Group", GetType(String))
        lTable.Columns.Add("Setting", GetType(String))
        lTable.Columns.Add("Value", GetType(String))
        lTable.Columns.Add("Type", GetType(String))

        ' Only public instance fields are read here. The project's properties are not listed under
        ' "Project".
        For Each lField As Reflection.FieldInfo In GetType(cDalreliaProject).GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            If IsSimpleType(lField.FieldType) Then
                AddSetting(lTable, "Project", lField.Name, lField.GetValue(pProject), lField.FieldType)
            End If
        Next
        AddObjectSettings(lTable, "Chart", pProject.PropertiesChart)
        AddObjectSettings(lTable, "Default Class", pProject.Properties)
        AddObjectSettings(lTable, "Calendar", pProject.Properties.PropertiesCalendar)

        ' Each user setting is read by name. If a read throws, its message goes into the Value
        ' column, so one bad setting does not stop the rest of the table.
        For Each lProperty As Configuration.SettingsProperty In My.Settings.Properties
            Dim lValue As Object = Nothing
            Try
                lValue = My.Settings(lProperty.Name)
            Catch ex As Exception
                lValue = ex.Message
            End Try
            AddSetting(lTable, "User (My.Settings)", lProperty.Name, lValue, lProperty.PropertyType)
        Next
        Return lTable
    End Function

    Private Shared Sub AddObjectSettings(ByVal pTable As DataTable, ByVal pGroup As String, ByVal pObject As Object)
        If pObject Is Nothing Then Exit Sub
        For Each lProperty As Reflection.PropertyInfo In pObject.GetType.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            ' Write-only and indexed properties are skipped, because GetValue is called with no
            ' index arguments.
            If lProperty.CanRead AndAlso lProperty.GetIndexParameters.Length = 0 AndAlso IsSimpleType(lProperty.PropertyType) Then
                Dim lValue As Object
                Try
                    ' A getter that throws leaves the Value cell empty, but the setting still gets
                    ' a row.
                    lValue = lProperty.GetValue(pObject, Nothing)
                Catch ex As Exception
                    lValue = Nothing
                End Try
                AddSetting(pTable, pGroup, lProperty.Name, lValue, lProperty.PropertyType)
            End If
        Next
    End Sub

    Private Shared Function IsSimpleType(ByVal pType As Type) As Boolean
        ' Color and Font are accepted because AddSetting formats them itself.
        Return pType.IsPrimitive Or pType.IsEnum Or pType Is GetType(String) Or pType Is GetType(Date) Or _
               pType Is GetType(Decimal) Or pType Is GetType(Color) Or pType Is GetType(Font)
    End Function

    Private Shared Sub AddSetting(ByVal pTable As DataTable, ByVal pGroup As String, ByVal pName As String, ByVal pValue As Object, ByVal pType As Type)
        Dim lText As String
        If pValue Is Nothing Then
            lText = ""
        ElseIf TypeOf pValue Is Color Then
            lText = CType(pValue, Color).Name
        ElseIf TypeOf pValue Is Font Then
            Dim lFont As Font = CType(pValue, Font)
            ' An Arial 10 point bold font gives "Arial 10pt Bold".
            lText = lFont.Name & " " & lFont.SizeInPoints.ToString & "pt " & lFont.Style.ToString
        Else
            lText = pValue.ToString
        End If
        ' The Type column holds the short type name, such as "Boolean". A Nothing value still adds
        ' a row, with an empty Value.
        pTable.Rows.Add(pGroup, pName, lText, pType.Name)
    End Sub

    Private Sub cboGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGroup.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        Dim lView As DataView = CType(dgvSettings.DataSource, DataView)
        If cboGroup.SelectedIndex <= 0 Then
            lView.RowFilter = ""
        Else
            ' Single quotes are doubled so that the name stays one quoted literal in the filter.
            ' For example, User's becomes 'User''s'.
            lView.RowFilter = "Group = '" & CStr(cboGroup.SelectedItem).Replace("'", "''") & "'"
        End If
    End Sub

    Private Sub btnSaveCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCSV.Click
        SaveCSVFileDialog.InitialDirectory = frmTableShadow.TableFilePath()
        SaveCSVFileDialog.DefaultExt = "txt"
        SaveCSVFileDialog.FileName = GetFileNameFromProjectName(mProject) & "_Settings.txt"
        SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If SaveCSVFileDialog.ShowDialog = DialogResult.OK Then
            Try
                ' ToTable copies only the rows that pass the current RowFilter. Using closes the
                ' file even when the write throws, and the error is then shown in the message box.
                Using lWriter As New IO.StreamWriter(SaveCSVFileDialog.FileName)
                    frmTableShadow.WriteDataTableCsv(CType(dgvSettings.DataSource, DataView).ToTable, lWriter)
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
