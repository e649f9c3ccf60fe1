' Stand-in for Microsoft.Reporting.WinForms.ReportViewer (not available on Linux). It renders no
' report definition: RefreshReport shows the report's name and parameters and, below them, each
' data source handed to the report (and to its subreport) as a grid of its rows.
Imports System.ComponentModel

Namespace Global.Microsoft.Reporting.WinForms

    ''' <summary>
    ''' Shows a LocalReport's data: a line with the report's name, a line with its parameters, and
    ''' one tab per data source holding a read-only grid of the source's rows.
    ''' </summary>
    Public Class ReportViewer
        Inherits UserControl

        Private mLocalReport As New LocalReport

        Private lblReport As Label
        Private lblParameters As Label
        Private tabDataSources As TabControl

        Public Sub New()
            lblReport = New Label
            lblParameters = New Label
            tabDataSources = New TabControl
            Me.SuspendLayout()

            lblReport.Name = "lblReport"
            lblReport.Dock = DockStyle.Top
            lblReport.Height = 22
            lblReport.Font = New Font(Me.Font, FontStyle.Bold)
            lblReport.TextAlign = ContentAlignment.MiddleLeft

            lblParameters.Name = "lblParameters"
            lblParameters.Dock = DockStyle.Top
            lblParameters.Height = 20
            lblParameters.TextAlign = ContentAlignment.MiddleLeft

            tabDataSources.Name = "tabDataSources"
            tabDataSources.Dock = DockStyle.Fill

            ' Docking lays out the last added first: the name on top, the parameters under it, and
            ' the data sources fill the rest.
            Me.Controls.Add(tabDataSources)
            Me.Controls.Add(lblParameters)
            Me.Controls.Add(lblReport)
            Me.ResumeLayout(False)
        End Sub

        Public ReadOnly Property LocalReport() As LocalReport
            Get
                Return mLocalReport
            End Get
        End Property

        ''' <summary>
        ''' Shows the report again from its current data sources and parameters.
        ''' </summary>
        Public Sub RefreshReport()
            Dim lSelected As Integer = tabDataSources.SelectedIndex
            Dim lOldPages As List(Of TabPage) = tabDataSources.TabPages.Cast(Of TabPage)().ToList()
            tabDataSources.TabPages.Clear()
            For Each lPage As TabPage In lOldPages
                lPage.Dispose()
            Next

            lblReport.Text = "Report: " & mLocalReport.ReportEmbeddedResource

            Dim lParameters As New List(Of String)
            For Each lInfo As ReportParameterInfo In mLocalReport.GetParameters()
                lParameters.Add(lInfo.Name & " = " & String.Join(", ", lInfo.Values))
            Next
            If lParameters.Count = 0 Then
                lblParameters.Text = "Parameters: (none)"
            Else
                lblParameters.Text = "Parameters: " & String.Join("; ", lParameters)
            End If

            For Each lSource As ReportDataSource In mLocalReport.DataSources
                AddDataSourcePage(lSource.Name, lSource.Value)
            Next
            For Each lSource As ReportDataSource In mLocalReport.ProcessSubreport()
                AddDataSourcePage("Subreport: " & lSource.Name, lSource.Value)
            Next

            If lSelected >= 0 AndAlso lSelected < tabDataSources.TabCount Then
                tabDataSources.SelectedIndex = lSelected
            End If
        End Sub

        Private Sub AddDataSourcePage(ByVal pName As String, ByVal pValue As Object)
            Dim lGrid As New DataGridView
            lGrid.Name = "grd" & tabDataSources.TabCount
            lGrid.Dock = DockStyle.Fill
            lGrid.ReadOnly = True
            lGrid.AllowUserToAddRows = False
            lGrid.AllowUserToDeleteRows = False
            lGrid.AutoGenerateColumns = True
            ' A value that cannot be shown in its cell stays blank instead of raising a message box.
            AddHandler lGrid.DataError, AddressOf Grid_DataError
            AddHandler lGrid.CellFormatting, AddressOf Grid_CellFormatting
            lGrid.DataSource = GridSource(pValue)

            Dim lPage As New TabPage(pName)
            lPage.Name = "tab" & tabDataSources.TabCount
            lPage.Controls.Add(lGrid)
            tabDataSources.TabPages.Add(lPage)
        End Sub

        ''' <summary>
        ''' The list a grid can bind to for a data source value: a list or list source (BindingSource,
        ''' DataTable, DataView, ArrayList) as it is, any other enumeration copied into a list.
        ''' </summary>
        Private Shared Function GridSource(ByVal pValue As Object) As Object
            If TypeOf pValue Is IList OrElse TypeOf pValue Is IListSource Then Return pValue
            If TypeOf pValue Is IEnumerable AndAlso Not TypeOf pValue Is String Then
                Dim lList As New ArrayList
                For Each lItem As Object In CType(pValue, IEnumerable)
                    lList.Add(lItem)
                Next
                Return lList
            End If
            Return Nothing
        End Function

        Private Sub Grid_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub

        ''' <summary>
        ''' A structure such as a Rectangle is shown as its text: Mono's type converters for them
        ''' throw while a cell is painted.
        ''' </summary>
        Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            If e.Value Is Nothing OrElse TypeOf e.Value Is String Then Exit Sub
            Dim lType As Type = e.Value.GetType()
            If lType.IsPrimitive OrElse lType.IsEnum OrElse TypeOf e.Value Is Date OrElse TypeOf e.Value Is Decimal _
                OrElse TypeOf e.Value Is DBNull OrElse TypeOf e.Value Is Image Then Exit Sub
            e.Value = e.Value.ToString()
            e.FormattingApplied = True
        End Sub

    End Class

End Namespace
