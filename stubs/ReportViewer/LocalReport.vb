' Stand-in for Microsoft.Reporting.WinForms (the ReportViewer library, not available on Linux):
' LocalReport, ReportDataSource(Collection), ReportParameter, ReportParameterInfo(Collection) and
' SubreportProcessingEventArgs. It keeps what the program hands to a report; it reads no RDLC.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Namespace Global.Microsoft.Reporting.WinForms

    ''' <summary>
    ''' A report processed on this computer: the embedded report definition it names, the data
    ''' sources and parameters handed to it, and the event that asks for subreport data.
    ''' </summary>
    Public Class LocalReport

        Private mReportEmbeddedResource As String = ""
        Private mDataSources As New ReportDataSourceCollection
        Private mParameters As New List(Of ReportParameter)

        ''' <summary>
        ''' Raised while the report is processed, for the subreport to be given its data sources.
        ''' </summary>
        Public Event SubreportProcessing As SubreportProcessingEventHandler

        ''' <summary>
        ''' Manifest name of the report definition embedded in the program, e.g.
        ''' "Dalrelia.rptAccountingByMonth.rdlc".
        ''' </summary>
        Public Property ReportEmbeddedResource() As String
            Get
                Return mReportEmbeddedResource
            End Get
            Set(ByVal value As String)
                mReportEmbeddedResource = value
            End Set
        End Property

        Public ReadOnly Property DataSources() As ReportDataSourceCollection
            Get
                Return mDataSources
            End Get
        End Property

        ''' <summary>
        ''' Sets the values of the named parameters; a parameter set before keeps its place and
        ''' takes the new values, parameters not named keep theirs.
        ''' </summary>
        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            For Each lParameter As ReportParameter In parameters
                Dim lIndex As Integer = mParameters.FindIndex(Function(p) p.Name = lParameter.Name)
                If lIndex >= 0 Then
                    mParameters(lIndex) = lParameter
                Else
                    mParameters.Add(lParameter)
                End If
            Next
        End Sub

        ''' <summary>
        ''' The parameters of the report with their current values (those set so far).
        ''' </summary>
        Public Function GetParameters() As ReportParameterInfoCollection
            Dim lInfos As New List(Of ReportParameterInfo)
            For Each lParameter As ReportParameter In mParameters
                lInfos.Add(New ReportParameterInfo(lParameter.Name, lParameter.Values.Cast(Of String)().ToList()))
            Next
            Return New ReportParameterInfoCollection(lInfos)
        End Function

        ''' <summary>
        ''' Raises SubreportProcessing once and returns the data sources its handlers gave the
        ''' subreport (none when nothing handles it).
        ''' </summary>
        Friend Function ProcessSubreport() As ReportDataSourceCollection
            Dim lArgs As New SubreportProcessingEventArgs
            RaiseEvent SubreportProcessing(Me, lArgs)
            Return lArgs.DataSources
        End Function

    End Class

    Public Delegate Sub SubreportProcessingEventHandler(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

    ''' <summary>
    ''' Data for a subreport, filled by the SubreportProcessing handler.
    ''' </summary>
    Public Class SubreportProcessingEventArgs
        Inherits EventArgs

        Private mDataSources As New ReportDataSourceCollection

        Friend Sub New()
        End Sub

        Public ReadOnly Property DataSources() As ReportDataSourceCollection
            Get
                Return mDataSources
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A named data set of a report: Value is what the rows come from (a BindingSource, DataTable,
    ''' DataView or any IEnumerable of objects).
    ''' </summary>
    Public Class ReportDataSource

        Private mName As String = ""
        Private mValue As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
            mName = name
            mValue = dataSourceValue
        End Sub

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property

        Public Property Value() As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                mValue = value
            End Set
        End Property
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    ''' <summary>
    ''' A parameter value handed to a report.
    ''' </summary>
    Public Class ReportParameter

        Private mName As String
        Private mValues As New StringCollection

        Public Sub New(ByVal name As String, ByVal value As String)
            mName = name
            mValues.Add(value)
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return mName
            End Get
        End Property

        Public ReadOnly Property Values() As StringCollection
            Get
                Return mValues
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A report parameter as the report knows it: its name and current values.
    ''' </summary>
    Public Class ReportParameterInfo

        Private mName As String
        Private mValues As IList(Of String)

        Friend Sub New(ByVal pName As String, ByVal pValues As IList(Of String))
            mName = pName
            mValues = New ReadOnlyCollection(Of String)(pValues)
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return mName
            End Get
        End Property

        Public ReadOnly Property Values() As IList(Of String)
            Get
                Return mValues
            End Get
        End Property
    End Class

    Public Class ReportParameterInfoCollection
        Inherits ReadOnlyCollection(Of ReportParameterInfo)

        Friend Sub New(ByVal pInfos As IList(Of ReportParameterInfo))
            MyBase.New(pInfos)
        End Sub

        ''' <summary>
        ''' The parameter of that name, or Nothing.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ReportParameterInfo
            Get
                Return Me.FirstOrDefault(Function(p) p.Name = name)
            End Get
        End Property
    End Class

End Namespace
