''' <summary>
''' Builds an ADO.NET DataTable that holds one row per task of a colTasks collection. The
''' constructor stores the collection. InitializeData then creates the table, has CreateTableTasks
''' define every column with its caption, read-only flag and null rule, and finally calls AddTasks
''' to copy each task into a row. Columns must exist before rows are filled, because AddTasks
''' addresses every cell by column name and fails on a name the table lacks. AddTasks is public and
''' can append more tasks to any table with this schema. TaskID is the primary key, so each task ID
''' may appear only once per table, and the finished table is exposed through TableTasks.
''' </summary>
Public Class cDataTableTasks

  ''' <summary>
  ''' The collection passed to the constructor; in this class it is read only once, during
  ''' construction, to fill the table.
  ''' </summary>
  Private mTasks As colTasks

  ''' <summary>
  ''' Created once per instance by InitializeData and handed out by TableTasks as the same DataTable
  ''' reference, so any change a caller makes to it is visible to every other holder of that
  ''' reference.
  ''' </summary>
  Private mTableTasks As DataTable


  ''' <summary>
  ''' All the work happens during construction. When New returns, the table already has its full
  ''' schema and one row per task in pTasks.TaskList. A Nothing pTasks gives a table with columns
  ''' but no rows, because AddTasks returns early.
  ''' </summary>
  Public Sub New(ByVal pTasks As colTasks, _
                 ByVal pTableName As String)
    mTasks = pTasks
    InitializeData(pTableName)
  End Sub

  ''' <summary>
  ''' Returns the field itself, which is a reference type, so callers share one table with this
  ''' instance rather than receiving a snapshot.
  ''' </summary>
  Public ReadOnly Property TableTasks() As DataTable
    Get
      Return mTableTasks
    End Get
  End Property

  ''' <summary>
  ''' The order of steps matters here. The table must be created and given its columns before
  ''' AddTasks runs, since every cell is written by column name.
  ''' </summary>
  Private Sub InitializeData(ByVal pTableName As String)
    ' In Visual Basic a Nothing string compares equal to "", so both an empty name and a missing
    ' name fall back to "Activities".
    If pTableName = "" Then
      pTableName = "Activities"
    End If

    ' Create a new Datatable
    mTableTasks = New DataTable(pTableName)
    ' ... then create the columns of the table
    CreateTableTasks(mTableTasks)

    ' Reads the field rather than a parameter, so the constructor must assign mTasks before
    ' calling InitializeData.
    AddTasks(mTasks, mTableTasks)

  End Sub

  ''' <summary>
  ''' Appends one row per task to pTable, which must already carry the columns made by
  ''' CreateTableTasks; an absent column name makes the row indexer throw. Neither argument is
  ''' reassigned, so ByRef behaves like ByVal here. Rows are added one at a time, so if a later row
  ''' fails, for example on a duplicate TaskID, the rows added before it stay in the table.
  ''' </summary>
  Public Sub AddTasks(ByRef pTasks As colTasks, _
                      ByRef pTable As DataTable)
    ' A Nothing collection or a Nothing table is treated as nothing to do. The method returns
    ' without adding rows or raising an error.
    If pTasks Is Nothing Then
      Exit Sub
    ElseIf pTable Is Nothing Then
      Exit Sub
    End If

    Dim myTask As cTask
    Dim myRow As DataRow
    Dim myPercent As Integer
    ' Rows are added in the enumeration order of TaskList; the primary key does not reorder the
    ' Rows collection.
    For Each myTask In pTasks.TaskList

      ' NewRow returns a detached row with the table's schema, and its cells hold DBNull until
      ' assigned. A detached row accepts values even in ReadOnly columns, which is why every cell
      ' is filled before Rows.Add. Writing a ReadOnly cell after the row has joined the table
      ' raises ReadOnlyException.
      myRow = pTable.NewRow

      myRow("TaskID") = myTask.ID
      myRow("TaskName") = myTask.Name
      myRow("ActivityID") = myTask.ActivityID

      ' Summary tasks skip these four cells, so for them BandID, BandName, BandWBS and RowID stay
      ' DBNull, which those columns permit. For every other task, Band and ChartRow are
      ' dereferenced and must not be Nothing.
      If Not myTask.Summary Then
        myRow("BandID") = myTask.Band.ID
        myRow("BandName") = myTask.Band.Name
        myRow("BandWBS") = myTask.Band.WbsName
        myRow("RowID") = myTask.ChartRow.ID
      End If
      ' .Date drops the time of day, so a start at 14:30 is stored as midnight of the same day.
      ' The same truncation applies to every other .Date cell below.
      myRow("StartDate") = myTask.Start.Date
      myRow("FinishDate") = myTask.Finish.Date

      myRow("DurationDays") = myTask.WorkDurationDays
      ' Only SpanTime is labelled "Cal Days"; every other eDurationType value ends up as "Work
      ' Days".
      If myTask.DurationType = DalreliaGeneral.eDurationType.SpanTime Then
        myRow("DurationType") = "Cal Days"
      Else
        myRow("DurationType") = "Work Days"
      End If
      myRow("DaysComplete") = myTask.WorkDurationActualDays
      myRow("DaysRemaining") = myTask.WorkDurationRemainingDays

      ' Percent complete is DurationComplete divided by DurationMinutes, times 100, computed in
      ' Single. Both guards store 0 instead of dividing by zero or reporting a non-positive
      ' completion. For example, 240 complete minutes of 960 gives 0.25 × 100 = 25.
      If myTask.DurationComplete > 0 Then
        If myTask.DurationMinutes > 0 Then
          ' The Single result is narrowed to Integer on assignment, which in Visual Basic rounds
          ' to the nearest whole number with halves going to the even neighbour. So 100 of 300
          ' minutes gives 33.33 and stores 33, while 1 of 8 minutes gives exactly 12.5 and stores
          ' 12. This implicit narrowing compiles only with Option Strict Off.
          myPercent = (CSng(myTask.DurationComplete) / CSng(myTask.DurationMinutes)) * 100.0F
        Else
          myPercent = 0
        End If
      Else
        myPercent = 0
      End If
      myRow("PercentComplete") = myPercent

      ' Column names and task properties do not line up by name here. UpdatedStart and
      ' UpdatedFinish take ActualStart and ActualFinish, while the ActualStart and ActualFinish
      ' columns take ReportedStart and ReportedFinish and carry the captions "Reported Start" and
      ' "Reported Finish". Keep this pairing when renaming either side.
      myRow("UpdatedStart") = myTask.ActualStart.Date
      myRow("UpdatedFinish") = myTask.ActualFinish.Date
      myRow("EarlyStart") = myTask.EarlyStart.Date
      myRow("EarlyFinish") = myTask.EarlyFinish.Date
      myRow("LateStart") = myTask.LateStart.Date
      myRow("LateFinish") = myTask.LateFinish.Date
      myRow("ActualStart") = myTask.ReportedStart.Date
      myRow("ActualFinish") = myTask.ReportedFinish.Date
      myRow("Critical") = myTask.Critical
      ' A slack of exactly Single.MaxValue is stored as 0 rather than a value near 3.4E38. Any
      ' other slack is widened unchanged into the Double column.
      If myTask.TotalSlack = Single.MaxValue Then
        myRow("TotalSlack") = 0.0F
      Else
        myRow("TotalSlack") = myTask.TotalSlack
      End If
      myRow("Impacted") = myTask.ImpactedTask
      myRow("Restricted") = myTask.UserRestricted
      myRow("Frozen") = myTask.Frozen

      ' Only the counts of linked predecessor and successor tasks are stored, not the tasks
      ' themselves.
      myRow("PredTasks") = myTask.Predecessors.Count
      myRow("SuccTasks") = myTask.Successors.Count
      myRow("Milestone") = myTask.Milestone
      myRow("Summary") = myTask.Summary

      myRow("PlannedTaskValue") = myTask.PlannedTaskValue
      myRow("EarnedTaskValue") = myTask.EarnedTaskValue
      myRow("ActualTaskCost") = myTask.ActualTaskCost
      myRow("PlannedTaskResourceValue") = myTask.PlannedTaskResourceValue
      myRow("EarnedTaskResourceValue") = myTask.EarnedTaskResourceValue
      myRow("ActualTaskResourceCost") = myTask.ActualTaskResourceCost
      myRow("PlannedTotalValue") = myTask.PlannedTotalValue
      myRow("EarnedTotalValue") = myTask.EarnedTotalValue
      myRow("ActualTotalCost") = myTask.ActualTotalCost
      myRow("AccrualMethod") = myTask.AccrualMethod
      myRow("AccrualMethodName") = myTask.AccrualMethodName()
      myRow("AccrualDate") = myTask.AccountingCostAccrualDate()

      myRow("Constrained") = myTask.Constrained
      myRow("ConstrainDate") = myTask.ConstraintDate
      myRow("ConstrainType") = myTask.ConstraintType

      ' Properties, ResourceAssignments and TaskCalendar are stored through ToString, so each cell
      ' holds whatever text those types produce. None of the three may be Nothing, or calling
      ' ToString raises NullReferenceException.
      myRow("PropertyClass") = myTask.Properties.ToString
      ' Each of the six search codes is optional. A missing code gets a single space in both its
      ' name cell and its value cell rather than DBNull, so after AddTasks these twelve cells are
      ' never null, even though their columns allow it.
      If myTask.TaskSearchCode1 IsNot Nothing Then
        myRow("Code1Name") = myTask.TaskSearchCode1.Name
        myRow("Code1Value") = myTask.TaskSearchCode1.Value
      Else
        myRow("Code1Name") = " "
        myRow("Code1Value") = " "
      End If
      If myTask.TaskSearchCode2 IsNot Nothing Then
        myRow("Code2Name") = myTask.TaskSearchCode2.Name
        myRow("Code2Value") = myTask.TaskSearchCode2.Value
      Else
        myRow("Code2Name") = " "
        myRow("Code2Value") = " "
      End If
      If myTask.TaskSearchCode3 IsNot Nothing Then
        myRow("Code3Name") = myTask.TaskSearchCode3.Name
        myRow("Code3Value") = myTask.TaskSearchCode3.Value
      Else
        myRow("Code3Name") = " "
        myRow("Code3Value") = " "
      End If
      If myTask.TaskSearchCode4 IsNot Nothing Then
        myRow("Code4Name") = myTask.TaskSearchCode4.Name
        myRow("Code4Value") = myTask.TaskSearchCode4.Value
      Else
        myRow("Code4Name") = " "
        myRow("Code4Value") = " "
      End If
      If myTask.TaskSearchCode5 IsNot Nothing Then
        myRow("Code5Name") = myTask.TaskSearchCode5.Name
        myRow("Code5Value") = myTask.TaskSearchCode5.Value
      Else
        myRow("Code5Name") = " "
        myRow("Code5Value") = " "
      End If
      If myTask.TaskSearchCode6 IsNot Nothing Then
        myRow("Code6Name") = myTask.TaskSearchCode6.Name
        myRow("Code6Value") = myTask.TaskSearchCode6.Value
      Else
        myRow("Code6Name") = " "
        myRow("Code6Value") = " "
      End If
      myRow("Resources") = myTask.ResourceAssignments.ToString
      myRow("Calendar") = myTask.TaskCalendar.ToString
      myRow("Outline") = myTask.MspOutlineNumber()
      ' Stores the number of notes, not their text.
      myRow("Notes") = myTask.TaskNotes.Count

      ' Adding the row enforces the table's constraints. A TaskID already present raises
      ' ConstraintException, the row is not added, and the loop ends with the exception, leaving
      ' earlier rows in place.
      pTable.Rows.Add(myRow)

      myTask = Nothing

    Next

  End Sub

  ''' <summary>
  ''' Defines every column the table can hold; the names must match those AddTasks writes. The
  ''' digits in the local variable names do not give column positions: positions come from the order
  ''' of the AddRange array at the end of the method.
  ''' </summary>
  Private Sub CreateTableTasks(ByRef pTable As DataTable)
    ' TaskID is Int64, read-only, non-null, unique and not auto-incremented, so every value must
    ' come from a task's ID. It becomes the primary key once the columns are added.
    Dim column0 As DataColumn = _
    New DataColumn("TaskID", _
                   GetType(Int64))
    ' AddTasks writes no value to GUID, PropertyGUID, TotalFloat, Modified, ModifiedNote or
    ' ProjectID. Rows built by AddTasks therefore leave these cells DBNull, which their
    ' AllowDBNull settings permit.
    Dim column1 As DataColumn = New DataColumn("GUID", GetType(String))
    Dim column2 As DataColumn = New DataColumn("TaskName", GetType(String))
    Dim column22 As DataColumn = New DataColumn("ActivityID", GetType(String))

    Dim column27 As DataColumn = New DataColumn("BandID", _
                                                GetType(Int64))
    Dim column28 As DataColumn = New DataColumn("BandName", GetType(String))
    Dim column29 As DataColumn = New DataColumn("BandWBS", GetType(String))
    Dim column271 As DataColumn = New DataColumn("RowID", _
                                                 GetType(Int64))
    Dim column30 As DataColumn = New DataColumn("PropertyGUID", _
                                                GetType(Int64))

    Dim column3 As DataColumn = New DataColumn("StartDate", _
                                               GetType(Date))
    Dim column4 As DataColumn = New DataColumn("FinishDate", _
                                               GetType(Date))
    Dim column5 As DataColumn = New DataColumn("DurationDays", _
                                               GetType(Single))
    Dim column32 As DataColumn = New DataColumn("DurationType", GetType(String))
    Dim column7 As DataColumn = New DataColumn("DaysComplete", GetType(Double))
    Dim column9 As DataColumn = New DataColumn("DaysRemaining", GetType(Double))
    Dim column20 As DataColumn = New DataColumn("PercentComplete", GetType(Integer))

    Dim column6 As DataColumn = New DataColumn("UpdatedStart", _
                                               GetType(Date))
    Dim column8 As DataColumn = New DataColumn("UpdatedFinish", _
                                               GetType(Date))
    Dim column19 As DataColumn = New DataColumn("EarlyStart", GetType(Date))
    Dim column18 As DataColumn = New DataColumn("EarlyFinish", _
                                                GetType(Date))
    Dim column11 As DataColumn = New DataColumn("LateStart", GetType(Date))
    Dim column10 As DataColumn = New DataColumn("LateFinish", _
                                                GetType(Date))
    Dim column36 As DataColumn = New DataColumn("ActualStart", GetType(Date))
    Dim column35 As DataColumn = New DataColumn("ActualFinish", _
                                                Type.GetType("System.DateTime"))
    Dim column16 As DataColumn = _
            New DataColumn("Critical", _
                           Type.GetType("System.Boolean"))
    ' TotalSlack gets no With block below, so it keeps the DataColumn defaults: writable,
    ' nullable, not unique, and a caption equal to its name.
    Dim column46 As DataColumn = New DataColumn("TotalSlack", GetType(Double))
    Dim column12 As DataColumn = New DataColumn("TotalFloat", GetType(Double))
    Dim column45 As DataColumn = New DataColumn("Modified", GetType(Date))
    Dim column44 As DataColumn = New DataColumn("ModifiedNote", GetType(String))
    Dim column47 As DataColumn = New DataColumn("Impacted", GetType(Boolean))
    Dim column182 As DataColumn = New DataColumn("Restricted", GetType(Boolean))
    Dim column222 As DataColumn = New DataColumn("Frozen", GetType(Boolean))

    Dim column26 As DataColumn = New DataColumn("PredTasks", _
                                                GetType(Int32))
    Dim column37 As DataColumn = New DataColumn("SuccTasks", _
                                                GetType(Int32))
    Dim column17 As DataColumn = _
            New DataColumn("Milestone", _
                           Type.GetType("System.Boolean"))
    Dim column38 As DataColumn = _
            New DataColumn("Summary", _
                           Type.GetType("System.Boolean"))

    Dim column31 As DataColumn = New DataColumn("PlannedTaskValue", GetType(Single))
    Dim column24 As DataColumn = New DataColumn("EarnedTaskValue", GetType(Single))
    Dim column34 As DataColumn = New DataColumn("ActualTaskCost", GetType(Single))
    Dim column40 As DataColumn = New DataColumn("PlannedTaskResourceValue", GetType(Single))
    Dim column43 As DataColumn = New DataColumn("EarnedTaskResourceValue", GetType(Single))
    Dim column41 As DataColumn = New DataColumn("ActualTaskResourceCost", GetType(Single))
    Dim column42 As DataColumn = New DataColumn("PlannedTotalValue", GetType(Single))
    Dim column451 As DataColumn = New DataColumn("EarnedTotalValue", GetType(Single))
    Dim column48 As DataColumn = New DataColumn("ActualTotalCost", GetType(Single))

    Dim column49 As DataColumn = New DataColumn("AccrualMethod", GetType(Integer))
    Dim column50 As DataColumn = New DataColumn("AccrualMethodName", GetType(String))
    Dim column51 As DataColumn = New DataColumn("AccrualDate", GetType(Date))

    Dim column15 As DataColumn = _
            New DataColumn("Constrained", _
                           Type.GetType("System.Boolean"))
    Dim column14 As DataColumn = New DataColumn("ConstrainDate", _
                                                GetType(Date))
    Dim column13 As DataColumn = New DataColumn("ConstrainType", _
                                                GetType(String))
    Dim column33 As DataColumn = New DataColumn("PropertyClass", GetType(String))

    Dim column52 As DataColumn = New DataColumn("Code1Name", _
                                                GetType(String))
    Dim column53 As DataColumn = New DataColumn("Code1Value", _
                                                GetType(String))
    Dim column54 As DataColumn = New DataColumn("Code2Name", _
                                                GetType(String))
    Dim column55 As DataColumn = New DataColumn("Code2Value", _
                                                GetType(String))
    Dim column56 As DataColumn = New DataColumn("Code3Name", _
                                                GetType(String))
    Dim column57 As DataColumn = New DataColumn("Code3Value", _
                                                GetType(String))
    Dim column58 As DataColumn = New DataColumn("Code4Name", _
                                                GetType(String))
    Dim column59 As DataColumn = New DataColumn("Code4Value", _
                                                GetType(String))
    Dim column60 As DataColumn = New DataColumn("Code5Name", _
                                                GetType(String))
    Dim column61 As DataColumn = New DataColumn("Code5Value", _
                                                GetType(String))
    Dim column62 As DataColumn = New DataColumn("Code6Name", _
                                                GetType(String))
    Dim column63 As DataColumn = New DataColumn("Code6Value", _
                                                GetType(String))

    Dim column64 As DataColumn = New DataColumn("Resources", GetType(String))
    Dim column65 As DataColumn = New DataColumn("Calendar", GetType(String))
    Dim column66 As DataColumn = New DataColumn("Outline", GetType(String))
    Dim column67 As DataColumn = New DataColumn("Notes", GetType(Integer))
    Dim column68 As DataColumn = New DataColumn("ProjectID", GetType(System.Int64))

    ' Set any properties on the column.
    With column0
      ' ReadOnly blocks edits only once a row belongs to the table, so AddTasks can still fill
      ' this cell before calling Rows.Add.
      .ReadOnly = True
      .Caption = "Activity #"
      .AllowDBNull = False
      ' Unique together with AllowDBNull False makes a duplicate or missing ID fail at Rows.Add.
      ' The PrimaryKey set at the end requires the same, so the two settings agree.
      .Unique = True
      .AutoIncrement = False
    End With
    With column1
      .Caption = "Activity GUID"
      .ReadOnly = True
      .AllowDBNull = True
      .Unique = False
    End With

    With column2
      .Caption = "Activity Name"
      .ReadOnly = False
      ' Activity Name is the only text column that refuses DBNull, so every added row needs a name
      ' value.
      .AllowDBNull = False
      .Unique = False
    End With
    With column22
      .Caption = "Activity ID"
      .ReadOnly = False
      .AllowDBNull = True
      .Unique = False
    End With


    With column27
      .ReadOnly = True
      .Caption = "Band ID"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With

    With column28
      .Caption = "Band Name"
      .ReadOnly = False
      .AllowDBNull = True
      .Unique = False
    End With
    With column29
      .Caption = "Band WBS"
      .ReadOnly = False
      .AllowDBNull = True
      .Unique = False
    End With
    With column271
      .ReadOnly = True
      .Caption = "Row ID"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column30
      .ReadOnly = True
      .Caption = "Property GUID"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With

    With column3
      .ReadOnly = True
      .Caption = "Start"
      ' Start and Finish are the only required date columns. AddTasks always writes them, since a
      ' Date structure cannot be Nothing.
      .AllowDBNull = False
      .Unique = False
      .AutoIncrement = False
    End With
    With column4
      .ReadOnly = True
      .Caption = "Finish"
      .AllowDBNull = False
      .Unique = False
      .AutoIncrement = False
    End With
    With column5
      .ReadOnly = True
      .Caption = "Duration"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column32
      .ReadOnly = True
      .Caption = "Dur Type"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column7
      ' Dur Complete, % Complete and Dur Remaining stay editable after loading, unlike the
      ' computed schedule dates around them.
      .ReadOnly = False
      .Caption = "Dur Complete"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column20
      .ReadOnly = False
      .Caption = "% Complete"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column9
      .ReadOnly = False
      .Caption = "Dur Remaining"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column6
      .ReadOnly = True
      .Caption = "Updated Start"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column8
      .ReadOnly = True
      .Caption = "Updated Finish"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column19
      .ReadOnly = True
      .Caption = "Early Start"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column18
      .ReadOnly = True
      .Caption = "Early Finish"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column11
      .ReadOnly = True
      .Caption = "Late Start"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column10
      .ReadOnly = True
      .Caption = "Late Finish"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column36
      .ReadOnly = True
      .Caption = "Reported Start"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column35
      .ReadOnly = True
      .Caption = "Reported Finish"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column12
      .ReadOnly = True
      .Caption = "Total Float"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    ' Modified sets no ReadOnly, so it keeps the default of editable, like Accrual Date further
    ' down.
    With column45
      .Caption = "Modified"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column44
      .Caption = "Modified Note"
      .ReadOnly = False
      .AllowDBNull = True
      .Unique = False
    End With
    ' Impacted, Restricted and Frozen set only ReadOnly and Caption. Their other properties keep
    ' the DataColumn defaults, which allow nulls and duplicates.
    With column47
      .ReadOnly = False
      .Caption = "Impacted"
    End With
    With column182
      .ReadOnly = True
      .Caption = "Restricted"
    End With
    With column222
      .ReadOnly = False
      .Caption = "Frozen"
    End With

    With column26
      .ReadOnly = True
      .Caption = "Pred Activities"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column37
      .ReadOnly = True
      .Caption = "Succ Activities"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    ' Milestone and Summary, like Critical and Constrained below, rely on the default AllowDBNull
    ' of True.
    With column17
      .ReadOnly = True
      .Caption = "Milestone"
    End With
    With column38
      .ReadOnly = True
      .Caption = "Summary"
    End With
    With column31
      ' The task-level value and cost columns stay editable, while the resource and total value
      ' columns below are read-only.
      .ReadOnly = False
      .Caption = "Planned Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column24
      .ReadOnly = False
      .Caption = "Earned Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column34
      .ReadOnly = False
      .Caption = "Actual Cost"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With


    With column40
      .ReadOnly = True
      .Caption = "Planned Resource Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column43
      .ReadOnly = True
      .Caption = "Earned Resource Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column41
      .ReadOnly = True
      .Caption = "Actual Resource Cost"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column42
      .ReadOnly = True
      .Caption = "Planned Total Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column451
      .ReadOnly = True
      .Caption = "Earned Total Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column48
      .ReadOnly = True
      .Caption = "Actual Total Cost"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With

    With column49
      .ReadOnly = False
      .Caption = "Accrual Method"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column50
      ' Shares the caption "Accrual Method" with the integer AccrualMethod column. Captions need
      ' not be unique, so code must tell the two columns apart by ColumnName.
      .Caption = "Accrual Method"
      .ReadOnly = True
      .AllowDBNull = True
      .Unique = False
    End With
    ' No ReadOnly is set, so Accrual Date stays editable after rows are added.
    With column51
      .Caption = "Accrual Date"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With

    With column16
      .ReadOnly = True
      .Caption = "Critical"
    End With
    With column15
      .ReadOnly = True
      .Caption = "Constrained"
    End With
    With column14
      .ReadOnly = True
      .Caption = "Constraint Date"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column13
      .ReadOnly = True
      .Caption = "Constraint Type"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column33
      .ReadOnly = True
      .Caption = "Property Class"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With

    ' The twelve search-code columns are writable, so their cells, including the single-space
    ' placeholders, can be changed once rows are in the table.
    With column52
      .ReadOnly = False
      .Caption = "Code1 Name"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column53
      .ReadOnly = False
      .Caption = "Code1 Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column54
      .ReadOnly = False
      .Caption = "Code2 Name"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column55
      .ReadOnly = False
      .Caption = "Code2 Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column56
      .ReadOnly = False
      .Caption = "Code3 Name"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column57
      .ReadOnly = False
      .Caption = "Code3 Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column58
      .ReadOnly = False
      .Caption = "Code4 Name"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column59
      .ReadOnly = False
      .Caption = "Code4 Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column60
      .ReadOnly = False
      .Caption = "Code5 Name"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column61
      .ReadOnly = False
      .Caption = "Code5 Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column62
      .ReadOnly = False
      .Caption = "Code6 Name"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column63
      .ReadOnly = False
      .Caption = "Code6 Value"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column64
      .ReadOnly = True
      .Caption = "Resources"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column65
      .ReadOnly = True
      .Caption = "Calendar"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column66
      .ReadOnly = True
      .Caption = "Outline"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With
    With column67
      .ReadOnly = True
      .Caption = "Notes"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With

    ' Proj # is defined as nullable Int64 and receives no value from AddTasks.
    With column68
      .ReadOnly = True
      .Caption = "Proj #"
      .AllowDBNull = True
      .Unique = False
      .AutoIncrement = False
    End With

    ' Add the Columns to the DataColumnCollection.
    pTable.Columns.AddRange(New DataColumn() {column0, _
                                              column2, _
                                              column3, _
                                              column4, _
                                              column5, _
                                              column7, _
                                              column20, _
                                              column9, _
                                              column31, column24, column34, _
                                              column40, column43, column41, _
                                              column42, column451, column48, _
                                              column49, column50, column51, _
                                              column46, column12, _
                                              column6, column8, _
                                              column27, column28, column29, _
                                              column19, column18, column11, column10, column36, column35, _
                                              column22, column45, column44, column32, _
                                              column16, column47, column182, column222, _
                                              column26, column37, column17, column38, _
                                              column15, column14, column13, _
                                              column33, column52, column53, _
                                              column54, column55, column56, column57, _
                                              column58, column59, column60, column61, _
                                              column62, column63, _
                                              column1, column64, column65, column66, _
                                              column271, column67, column68})

    ' Create an array for the PrimaryKey.
    Dim primaryKeys(0) As DataColumn
    ' Columns(0) is TaskID only because column0 comes first in the AddRange array. Moving it
    ' elsewhere in that array changes which column becomes the primary key, and with it which
    ' duplicates Rows.Add rejects.
    primaryKeys(0) = pTable.Columns(0)

    ' Set the PrimaryKey property.
    pTable.PrimaryKey = primaryKeys

  End Sub
End Class
