Partial Public Class dsCostAccounting
    Inherits Global.System.Data.DataSet
    
    Private mProject As cDalreliaProject
    
#Region "    Custom functions "
    Public Sub AddProjects(ByRef pMasterProject As cDalreliaProject, ByRef pTable As ProjectsDataTable)
        If pMasterProject Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        Dim row As System.Data.DataRow
        Dim project As cDalreliaProject = pMasterProject

        row = pTable.NewRow

        row("ProjectID") = 1
        row("ProjectName") = project.Name
        row("ProjectGUID") = project.globalID

        If Not project.Bands Is Nothing Then
            row("ProjectStart") = project.Bands.SpanStart
            row("ProjectFinish") = project.Bands.SpanEnd
            row("ProjectSpanDays") = project.Bands.SpanEnd.Subtract(project.Bands.SpanStart).Days + 1
            ' Bands without activities have no span days: the day numbers stay DBNull.
            If Not project.Bands.SpanStartDay Is Nothing Then
                row("ProjectStartDayOfProject") = project.Bands.SpanStartDay.DayOfProject
                row("ProjectFinishDayOfProject") = project.Bands.SpanEndDay.DayOfProject
            End If
        End If

        row("ProjectPlannedValue") = project.PlannedTotalValue
        row("ProjectEarnedValue") = project.EarnedTotalValue
        row("ProjectActualCost") = project.ActualTotalCost
        If Not project.ProjectUpdateDay Is Nothing Then
            row("ProjectUpdate") = project.ProjectModifiedDate
            row("ProjectUpdateDayOfProject") = mProject(project.ProjectModifiedDate)
        End If

        row("ProjectPercentComplete") = project.PercentComplete(True)

        pTable.Rows.Add(row)

        project = Nothing
    End Sub
    Public Sub AddAccountingMethods(ByRef pTable As AccountingMethodDataTable)
        If pTable Is Nothing Then Exit Sub

        Dim row As System.Data.DataRow

        row = pTable.NewRow

        row("AccountingMethodID") = 0
        row("AccountingMethodName") = "By Activity"
        pTable.Rows.Add(row)

        row = pTable.NewRow
        row("AccountingMethodID") = 1
        row("AccountingMethodName") = "By Band"
        pTable.Rows.Add(row)

    End Sub
    Public Sub AddAccrualMethodBands(ByRef pTable As AccrualMethodBandsDataTable)
        If pTable Is Nothing Then Exit Sub
        Dim row As System.Data.DataRow

        row = pTable.NewRow

        row("AccrualMethodID") = eAccrualMethod.OnComplete
        row("AccrualMethodName") = "On Complete"
        pTable.Rows.Add(row)

        row = pTable.NewRow
        row("AccrualMethodID") = eAccrualMethod.OnStart
        row("AccrualMethodName") = "On Start"
        pTable.Rows.Add(row)

        row = pTable.NewRow
        row("AccrualMethodID") = eAccrualMethod.OnHalfComplete
        row("AccrualMethodName") = "On 1/2 Complete"
        pTable.Rows.Add(row)

        row = pTable.NewRow
        row("AccrualMethodID") = eAccrualMethod.OnPercentWorkComplete
        row("AccrualMethodName") = "On % Complete"
        pTable.Rows.Add(row)

        row = pTable.NewRow
        row("AccrualMethodID") = eAccrualMethod.OnSpecifiedDate
        row("AccrualMethodName") = "On Date"
        pTable.Rows.Add(row)

    End Sub
    Public Sub AddAccrualMethodTasks(ByRef pTable As AccrualMethodTasksDataTable)
        If pTable Is Nothing Then Exit Sub
        Dim row As System.Data.DataRow

        row = pTable.NewRow

        row("AccrualMethodID") = eAccrualMethod.OnComplete
        row("AccrualMethodName") = "On Complete"
        pTable.Rows.Add(row)

        row = pTable.NewRow
        row("AccrualMethodID") = eAccrualMethod.OnStart
        row("AccrualMethodName") = "On Start"
        pTable.Rows.Add(row)

        row = pTable.NewRow
        row("AccrualMethodID") = eAccrualMethod.OnHalfComplete
        row("AccrualMethodName") = "On 1/2 Complete"
        pTable.Rows.Add(row)

        row = pTable.NewRow
        row("AccrualMethodID") = eAccrualMethod.OnPercentWorkComplete
        row("AccrualMethodName") = "On % Complete"
        pTable.Rows.Add(row)

        row = pTable.NewRow
        row("AccrualMethodID") = eAccrualMethod.OnSpecifiedDate
        row("AccrualMethodName") = "On Date"
        pTable.Rows.Add(row)

    End Sub
    Public Sub AddBands(ByRef pBands As colBands _
                        , ByRef pTable As BandsDataTable)
        If pBands Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        Dim row As System.Data.DataRow
        Dim cBand As cBand
        For Each band As cBand In pBands.BandList
            cBand = band

            row = pTable.NewRow

            row("BandID") = cBand.ID
            row("BandName") = cBand.Name
            row("BandGUID") = cBand.globalID
            row("BandLevel") = cBand.Level
            row("BandStart") = cBand.SpanStart
            row("BandFinish") = cBand.SpanEnd
            row("BandSpanDays") = cBand.SpanDays
            row("BandWorkDays") = cBand.DurationDays(True)
            If Not cBand.Tasks Is Nothing Then row("BandTasks") = cBand.Tasks.Count
            If Not cBand.SubBands Is Nothing Then row("BandSubBands") = cBand.SubBands.Count
            If Not cBand.BandNotes Is Nothing Then row("BandNotes") = cBand.BandNotes.Count
            If Not cBand.ParentBand Is Nothing Then row("BandParentID") = cBand.ParentBand.ID

            row("BandPlannedValue") = cBand.PlannedBandValue
            row("BandEarnedValue") = cBand.EarnedBandValue
            row("BandActualCost") = cBand.ActualBandCost
            row("BandPercentComplete") = cBand.PercentComplete(False)

            row("BandAccountingMethod") = cBand.AccountingMethod
            row("BandAccrualMethod") = cBand.AccrualMethod
            row("BandAccountingMethodName") = cBand.AccountingMethodName
            row("BandAccrualMethodName") = cBand.AccrualMethodName()
            row("BandAccrualDate") = cBand.AccrualDate

            row("BandWbsID") = cBand.WbsId
            row("BandWbsName") = cBand.WbsName

            row("ProjectID") = cBand.Project.ID

            If Not cBand.SpanStartDay Is Nothing Then
                row("BandStartDayOfProject") = cBand.SpanStartDay.DayOfProject
                row("BandFinishDayOfProject") = cBand.SpanEndDay.DayOfProject
            End If
            row("BandAccrualDayOfProject") = cBand.Project(cBand.AccrualDate)

            pTable.Rows.Add(row)

            cBand = Nothing
        Next band
    End Sub
    Public Sub AddTasks(ByRef pTasks As colTasks _
                        , ByRef pTable As TasksDataTable)
        If pTasks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        Dim row As System.Data.DataRow
        Dim tempTask As cTask
        For Each task As cTask In pTasks.TaskList
            tempTask = task

            row = pTable.NewRow

            row("TaskID") = tempTask.ID
            row("Name") = tempTask.Name
            row("GUID") = tempTask.globalID
            row("ActivityID") = tempTask.ActivityID
            If Not tempTask.Summary Then
                row("BandID") = tempTask.Band.ID
                row("BandName") = tempTask.BandName
                row("BandSpanStart") = tempTask.BandSpanStart.Date
                row("BandSpanEnd") = tempTask.BandSpanEnd.Date
                row("BandSpanDays") = tempTask.BandSpanDays
                row("BandWorkDays") = tempTask.Band.DurationDays(True)

                ' BAND VALUES - IS THIS APPROPRIATE?
                row("BandPlannedValue") = tempTask.PlannedTaskValue
                row("BandEarnedValue") = tempTask.EarnedTaskValue
                row("BandActualCost") = tempTask.ActualTaskCost
                row("BandPercentComplete") = tempTask.Band.PercentComplete(False)

                row("BandAccountingMethod") = tempTask.Band.AccountingMethod
                row("BandAccountingMethodName") = tempTask.Band.AccountingMethodName
                If tempTask.Band.AccountingMethod = eAccountingMethod.Band Then
                    row("BandAccrualDate") = tempTask.Band.AccrualDate
                    row("BandAccrualMethod") = tempTask.AccrualMethod
                    row("BandAccrualMethodName") = tempTask.AccrualMethodName()
                    row("BandAccrualDayOfProject") = tempTask.Project(tempTask.Band.AccrualDate)
                End If

                row("RowID") = tempTask.ChartRow.ID

                row("BandSpanStartDayOfProject") = tempTask.Band.SpanStartDay.DayOfProject
                row("BandSpanEndDayOfProject") = tempTask.Band.SpanEndDay.DayOfProject

            End If

            row("Start") = tempTask.Start.Date
            row("Finish") = tempTask.Finish.Date

            row("Duration") = tempTask.DurationDays
            If task.DurationType = eDurationType.SpanTime Then
                row("DurationType") = "Cal Days"
            Else
                row("DurationType") = "Work Days"
            End If
            row("DurationComplete") = tempTask.DurationCompleteDays
            row("DurationRemaining") = tempTask.DurationRemainingDays

            row("UpdatedStart") = tempTask.ActualStart.Date
            row("UpdatedFinish") = tempTask.ActualFinish.Date

            row("EarlyStart") = tempTask.EarlyStart.Date
            row("EarlyFinish") = tempTask.EarlyFinish.Date
            row("LateStart") = tempTask.LateStart.Date
            row("LateFinish") = tempTask.LateFinish.Date
            row("ActualStart") = tempTask.ReportedStart.Date
            row("ActualFinish") = tempTask.ReportedFinish.Date
            row("Critical") = tempTask.Critical
            If tempTask.TotalSlack = Single.MaxValue Then
                row("TotalFloat") = 0.0F
            Else
                row("TotalFloat") = tempTask.TotalSlack
            End If
            row("Modified") = tempTask.Modified
            row("ModifiedNote") = tempTask.ModifiedNote
            row("Impacted") = tempTask.ImpactedTask
            row("Restricted") = tempTask.UserRestricted
            row("Frozen") = tempTask.Frozen

            row("PredTasks") = tempTask.Predecessors.Count
            row("SuccTasks") = tempTask.Successors.Count
            row("Milestone") = tempTask.Milestone
            row("Summary") = tempTask.Summary


            row("PlannedValue") = tempTask.PlannedTaskValue
            row("EarnedValue") = tempTask.EarnedTaskValue
            row("ActualCost") = tempTask.ActualTaskCost

            row("AccrualMethod") = tempTask.AccrualMethod
            row("AccrualDate") = tempTask.AccountingCostAccrualDate()

            row("Constrained") = tempTask.Constrained
            row("ConstrainDate") = tempTask.ConstraintDate
            row("ConstrainType") = tempTask.ConstraintType
            row("PropertyClass") = tempTask.Properties.ToString

            If Not tempTask.TaskSearchCode1 Is Nothing Then
                row("Code1Name") = tempTask.TaskSearchCode1.Name
                row("Code1Value") = tempTask.TaskSearchCode1.Value
            Else
                row("Code1Name") = " "
                row("Code1Value") = " "
            End If
            If Not tempTask.TaskSearchCode2 Is Nothing Then
                row("Code2Name") = tempTask.TaskSearchCode2.Name
                row("Code2Value") = tempTask.TaskSearchCode2.Value
            Else
                row("Code2Name") = " "
                row("Code2Value") = " "
            End If
            If Not tempTask.TaskSearchCode3 Is Nothing Then
                row("Code3Name") = tempTask.TaskSearchCode3.Name
                row("Code3Value") = tempTask.TaskSearchCode3.Value
            Else
                row("Code3Name") = " "
                row("Code3Value") = " "
            End If
            If Not tempTask.TaskSearchCode4 Is Nothing Then
                row("Code4Name") = tempTask.TaskSearchCode4.Name
                row("Code4Value") = tempTask.TaskSearchCode4.Value
            Else
                row("Code4Name") = " "
                row("Code4Value") = " "
            End If
            If Not tempTask.TaskSearchCode5 Is Nothing Then
                row("Code5Name") = tempTask.TaskSearchCode5.Name
                row("Code5Value") = tempTask.TaskSearchCode5.Value
            Else
                row("Code5Name") = " "
                row("Code5Value") = " "
            End If
            If Not tempTask.TaskSearchCode6 Is Nothing Then
                row("Code6Name") = tempTask.TaskSearchCode6.Name
                row("Code6Value") = tempTask.TaskSearchCode6.Value
            Else
                row("Code6Name") = " "
                row("Code6Value") = " "
            End If

            row("Resources") = tempTask.ResourceAssignments.ToString()
            row("Calendar") = tempTask.TaskCalendar.ToString()

            row("Outline") = tempTask.MspOutlineNumber()
            row("Notes") = tempTask.TaskNotes.Count

            row("StartDayOfProject") = tempTask.StartDay.DayOfProject
            row("FinishDayOfProject") = tempTask.FinishDay.DayOfProject
            row("AccrualDayOfProject") = mProject(tempTask.AccountingCostAccrualDate())
            row("UpdatedStartDayOfProject") = mProject(tempTask.ActualStart.Date)
            row("UpdatedFinishDayOfProject") = mProject(tempTask.ActualFinish.Date)
            row("EarlyStartDayOfProject") = mProject(tempTask.EarlyStart.Date)
            row("EarlyFinishDayOfProject") = mProject(tempTask.EarlyFinish.Date)
            row("LateStartDayOfProject") = mProject(tempTask.LateStart.Date)
            row("LateFinishDayOfProject") = mProject(tempTask.LateFinish.Date)
            row("ActualStartDayOfProject") = mProject(tempTask.ReportedStart.Date)
            row("ActualFinishDayOfProject") = mProject(tempTask.ReportedFinish.Date)
            row("ModifiedDayOfProject") = mProject(tempTask.Modified)
            row("ConstrainDayOfProject") = mProject(tempTask.ConstraintDate)

            pTable.Rows.Add(row)
            tempTask = Nothing
        Next task
    End Sub
    Public Sub AddPredTasks(ByRef pTasks As colTasks _
                            , ByRef pTable As PredecessorsDataTable)
        If pTasks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        Dim row As System.Data.DataRow
        Dim tempTask As cTask
        For Each task As cTask In pTasks.TaskList
            tempTask = task


            row = pTable.NewRow

            row("TaskID") = tempTask.ID
            row("Name") = tempTask.Name
            row("GUID") = tempTask.globalID
            row("ActivityID") = tempTask.ActivityID
            If Not tempTask.Summary Then
                row("BandID") = tempTask.Band.ID
                row("BandName") = tempTask.BandName
                row("BandSpanStart") = tempTask.BandSpanStart.Date
                row("BandSpanEnd") = tempTask.BandSpanEnd.Date
                row("BandSpanDays") = tempTask.BandSpanDays
                row("BandWorkDays") = tempTask.Band.DurationDays(True)

                ' BAND VALUES - IS THIS APPROPRIATE?
                row("BandPlannedValue") = tempTask.PlannedTaskValue
                row("BandEarnedValue") = tempTask.EarnedTaskValue
                row("BandActualCost") = tempTask.ActualTaskCost
                row("BandPercentComplete") = tempTask.Band.PercentComplete(False)

                row("BandAccountingMethod") = tempTask.Band.AccountingMethod
                row("BandAccountingMethodName") = tempTask.Band.AccountingMethodName
                If tempTask.Band.AccountingMethod = eAccountingMethod.Band Then
                    row("BandAccrualDate") = tempTask.Band.AccrualDate
                    row("BandAccrualMethod") = tempTask.AccrualMethod
                    row("BandAccrualMethodName") = tempTask.AccrualMethodName()
                    row("BandAccrualDayOfProject") = tempTask.Project(tempTask.Band.AccrualDate)
                End If

                row("RowID") = tempTask.ChartRow.ID

                row("BandSpanStartDayOfProject") = tempTask.Band.SpanStartDay.DayOfProject
                row("BandSpanEndDayOfProject") = tempTask.Band.SpanEndDay.DayOfProject

            End If

            row("Start") = tempTask.Start.Date
            row("Finish") = tempTask.Finish.Date

            row("Duration") = tempTask.DurationDays
            If task.DurationType = eDurationType.SpanTime Then
                row("DurationType") = "Cal Days"
            Else
                row("DurationType") = "Work Days"
            End If
            row("DurationComplete") = tempTask.DurationCompleteDays
            row("DurationRemaining") = tempTask.DurationRemainingDays

            row("UpdatedStart") = tempTask.ActualStart.Date
            row("UpdatedFinish") = tempTask.ActualFinish.Date

            row("EarlyStart") = tempTask.EarlyStart.Date
            row("EarlyFinish") = tempTask.EarlyFinish.Date
            row("LateStart") = tempTask.LateStart.Date
            row("LateFinish") = tempTask.LateFinish.Date
            row("ActualStart") = tempTask.ReportedStart.Date
            row("ActualFinish") = tempTask.ReportedFinish.Date
            row("Critical") = tempTask.Critical
            If tempTask.TotalSlack = Single.MaxValue Then
                row("TotalFloat") = 0.0F
            Else
                row("TotalFloat") = tempTask.TotalSlack
            End If
            row("Modified") = tempTask.Modified
            row("ModifiedNote") = tempTask.ModifiedNote
            row("Impacted") = tempTask.ImpactedTask
            row("Restricted") = tempTask.UserRestricted
            row("Frozen") = tempTask.Frozen

            row("PredTasks") = tempTask.Predecessors.Count
            row("SuccTasks") = tempTask.Successors.Count
            row("Milestone") = tempTask.Milestone
            row("Summary") = tempTask.Summary


            row("PlannedValue") = tempTask.PlannedTaskValue
            row("EarnedValue") = tempTask.EarnedTaskValue
            row("ActualCost") = tempTask.ActualTaskCost

            row("AccrualMethod") = tempTask.AccrualMethod
            row("AccrualDate") = tempTask.AccountingCostAccrualDate()

            row("Constrained") = tempTask.Constrained
            row("ConstrainDate") = tempTask.ConstraintDate
            row("ConstrainType") = tempTask.ConstraintType
            row("PropertyClass") = tempTask.Properties.ToString

            If Not tempTask.TaskSearchCode1 Is Nothing Then
                row("Code1Name") = tempTask.TaskSearchCode1.Name
                row("Code1Value") = tempTask.TaskSearchCode1.Value
            Else
                row("Code1Name") = " "
                row("Code1Value") = " "
            End If
            If Not tempTask.TaskSearchCode2 Is Nothing Then
                row("Code2Name") = tempTask.TaskSearchCode2.Name
                row("Code2Value") = tempTask.TaskSearchCode2.Value
            Else
                row("Code2Name") = " "
                row("Code2Value") = " "
            End If
            If Not tempTask.TaskSearchCode3 Is Nothing Then
                row("Code3Name") = tempTask.TaskSearchCode3.Name
                row("Code3Value") = tempTask.TaskSearchCode3.Value
            Else
                row("Code3Name") = " "
                row("Code3Value") = " "
            End If
            If Not tempTask.TaskSearchCode4 Is Nothing Then
                row("Code4Name") = tempTask.TaskSearchCode4.Name
                row("Code4Value") = tempTask.TaskSearchCode4.Value
            Else
                row("Code4Name") = " "
                row("Code4Value") = " "
            End If
            If Not tempTask.TaskSearchCode5 Is Nothing Then
                row("Code5Name") = tempTask.TaskSearchCode5.Name
                row("Code5Value") = tempTask.TaskSearchCode5.Value
            Else
                row("Code5Name") = " "
                row("Code5Value") = " "
            End If
            If Not tempTask.TaskSearchCode6 Is Nothing Then
                row("Code6Name") = tempTask.TaskSearchCode6.Name
                row("Code6Value") = tempTask.TaskSearchCode6.Value
            Else
                row("Code6Name") = " "
                row("Code6Value") = " "
            End If

            row("Resources") = tempTask.ResourceAssignments.ToString()
            row("Calendar") = tempTask.TaskCalendar.ToString()

            row("Outline") = tempTask.MspOutlineNumber()
            row("Notes") = tempTask.TaskNotes.Count

            row("StartDayOfProject") = tempTask.StartDay.DayOfProject
            row("FinishDayOfProject") = tempTask.FinishDay.DayOfProject
            row("AccrualDayOfProject") = mProject(tempTask.AccountingCostAccrualDate())
            row("UpdatedStartDayOfProject") = mProject(tempTask.ActualStart.Date)
            row("UpdatedFinishDayOfProject") = mProject(tempTask.ActualFinish.Date)
            row("EarlyStartDayOfProject") = mProject(tempTask.EarlyStart.Date)
            row("EarlyFinishDayOfProject") = mProject(tempTask.EarlyFinish.Date)
            row("LateStartDayOfProject") = mProject(tempTask.LateStart.Date)
            row("LateFinishDayOfProject") = mProject(tempTask.LateFinish.Date)
            row("ActualStartDayOfProject") = mProject(tempTask.ReportedStart.Date)
            row("ActualFinishDayOfProject") = mProject(tempTask.ReportedFinish.Date)
            row("ModifiedDayOfProject") = mProject(tempTask.Modified)
            row("ConstrainDayOfProject") = mProject(tempTask.ConstraintDate)

            pTable.Rows.Add(row)
            tempTask = Nothing

        Next task
    End Sub
#End Region
End Class
