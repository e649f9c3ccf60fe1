''' <summary>
''' Resource assignments of a project in one Assignments table, one row per assignment, for the
''' resource assignment report and the P3 resource export. The parameterless constructor builds the
''' empty table, which the report designer binds to by name.
''' </summary>
Partial Public Class dsResourceAssignments
    Inherits DataSet

    Private mProject As cDalreliaProject
    Private mtableAssignments As DataTable

    Public Sub New()
        MyBase.New()

        Me.DataSetName = "dsResourceAssignments"

        '   Setup Assignments Table
        mtableAssignments = New DataTable("Assignments")
        With mtableAssignments.Columns
            .Add("AssignmentType", GetType(String))
            .Add("ResourceID", GetType(Long))
            .Add("ResName", GetType(String))
            .Add("ResQuantityUnits", GetType(String))
            .Add("TaskID", GetType(Long))
            .Add("ActivityID", GetType(String))
            .Add("BandID", GetType(Long))
            .Add("Name", GetType(String))
            .Add("AssignQuantity", GetType(Single))
            .Add("AccountNumber", GetType(String))
            .Add("DaysAssigned", GetType(Integer))
            .Add("DaysCompleted", GetType(Integer))
            .Add("PlannedValue", GetType(Single))
            .Add("EarnedValue", GetType(Single))
            .Add("ActualCost", GetType(Single))
        End With
        Tables.Add(mtableAssignments)

    End Sub

    ''' <summary>
    ''' Fills the table from the assignments of each of pProject's resources. The report passes
    ''' True to list band assignments as well; the P3 export passes False, as P3 resources belong
    ''' to activities only.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pIncludeBandAssignments As Boolean)
        Me.New()

        mProject = pProject

        AddAssignments(pProject.Resources, pIncludeBandAssignments)

    End Sub

    ''' <summary>
    ''' Activity rows carry AssignmentType "Activity", the task's ID and ActivityID; band rows
    ''' carry "Band" and the band's ID. Name is the activity's or the band's name.
    ''' </summary>
    Private Sub AddAssignments(ByVal pResources As colResources, ByVal pIncludeBandAssignments As Boolean)

        If pResources Is Nothing Then Exit Sub

        For Each r As cResource In pResources.ResourceList
            For Each ra As cResourceAssignment In r.ResourceAssignments.ResourceAssignmentList
                Dim dr As DataRow

                If ra.AssignmentType = DalreliaGeneral.eResourceAssignmentType.Task Then
                    If ra.Task Is Nothing Then Continue For
                    dr = mtableAssignments.NewRow()
                    dr("AssignmentType") = "Activity"
                    dr("TaskID") = ra.Task.ID
                    dr("ActivityID") = ra.Task.ActivityID
                    dr("Name") = ra.Task.Name
                Else
                    If Not pIncludeBandAssignments Or ra.Band Is Nothing Then Continue For
                    dr = mtableAssignments.NewRow()
                    dr("AssignmentType") = "Band"
                    dr("BandID") = ra.Band.ID
                    dr("Name") = ra.Band.Name
                End If

                dr("ResourceID") = r.ID
                dr("ResName") = r.Name
                dr("ResQuantityUnits") = r.QuantityUnits
                dr("AssignQuantity") = ra.AssignedQuantity
                dr("AccountNumber") = ra.AccountNumber
                dr("DaysAssigned") = ra.TotalDaysAssigned
                dr("DaysCompleted") = ra.TotalDaysCompleted
                dr("PlannedValue") = ra.PlannedValue()
                dr("EarnedValue") = ra.EarnedValue
                dr("ActualCost") = ra.ActualCost

                mtableAssignments.Rows.Add(dr)
            Next
        Next

    End Sub

    Public ReadOnly Property Assignments() As DataTable
        Get
            Return mtableAssignments
        End Get
    End Property

End Class
