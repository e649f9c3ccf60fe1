' Holds a span of time as a single count of days, and converts it to and from seconds, minutes,
' hours, work-time units, weeks, months and years. Every setter converts its input into days, and
' every getter converts the day count back out, so the stored figure does not depend on the units
' it was given in. Value and the two-argument constructor record the units first and then call
' SetDimensionValue, which reads those units to choose the conversion. Save and Load write and
' read one fixed-layout binary record made of a start byte, the day count, the units and an end
' marker.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D
<Serializable()> Public Class cDimensionTime


    Private mDimensionValue As Double 'time elapsed in Days
    ''' <summary>
    ''' Only the two-argument constructor, Value and Load change this field. The unit-named
    ''' properties such as Hours or Weeks7d write mDimensionValue without touching it, so it can
    ''' disagree with how the value was last set.
    ''' </summary>
    Private mDimensionUnits As DalreliaGeneral.eUnitsTime

    ''' <summary>
    ''' Writes a one-byte record type, the eight-byte Double day count, the units as a four-byte
    ''' Integer and a four-byte end marker, and Load must read them in exactly this order. Any
    ''' exception from the writer propagates to the caller; otherwise the result is True.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        With pBF
            .Write(CByte(eRecordType.recDimensionTime))
            .Write(mDimensionValue)
            .Write(CInt(mDimensionUnits))
            .Write(CInt(eEndRecordType.recDimensionTime)) 'end marker
        End With
        Return True
    End Function
    ''' <summary>
    ''' Returns False without reading further when the first byte is not the time-dimension record
    ''' type, and that byte has already been consumed from the stream. The end marker is read only
    ''' when the load file version build is 126 or more; for lower builds the record ends after the
    ''' units.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean
        Dim lEndRecord As Integer
        Dim lRecType As Byte = CByte(0)
        With pBF
            Try
                lRecType = .ReadByte
                If lRecType = eRecordType.recDimensionTime Then
                    mDimensionValue = .ReadDouble
                    mDimensionUnits = CType(.ReadInt32, DalreliaGeneral.eUnitsTime)
                    If DebugLevel1 > 6 Then
                        Dim lMsg As String
                        lMsg = "Loaded DimensionTime:" & mDimensionValue.ToString & " - " & mDimensionUnits.ToString
                        LogMessage(LogFileName, lMsg)
                    End If
                    If pProject.sLoadFileVersion.Build >= 126 Then 'End Marker
                        lEndRecord = .ReadInt32()
                        ' A mismatched marker means the stream is out of step with the record
                        ' layout, so the load stops and returns False.
                        If lEndRecord = eEndRecordType.recDimensionTime Then
                            Return True
                        Else
                            MsgBox("Error Reading Time Dimension Record")
                            Return False
                        End If
                    End If
                    Return True
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load DimensionTime - Invalid Record")
                    Return False
                End If
            Catch _err As Exception
                ' Any read failure, such as the stream ending partway through the record, is
                ' logged when the debug level is above 2, shown in a message box and returned as
                ' False.
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cDimensionTime- " & _err.Message)
                MsgBox("Error Saving Time Dimension:" & vbCrLf & _err.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End With
    End Function

    Public Sub New()
        'default constructor
    End Sub
    ''' <summary>
    ''' The units must be assigned before SetDimensionValue runs, because the setter picks its
    ''' conversion from mDimensionUnits; swapping the two lines would convert with the previous
    ''' units.
    ''' </summary>
    Public Sub New(ByVal pvalue As Double, ByVal pUnits As DalreliaGeneral.eUnitsTime)
        'set value with new units
        mDimensionUnits = pUnits
        SetDimensionValue = pvalue
    End Sub
    ''' <summary>
    ''' Uses the same ordering as the constructor. For example, Value(3, Weeks5d) stores 15 days,
    ''' after which Weeks7d reads 15 / 7, about 2.14.
    ''' </summary>
    Public Sub Value(ByVal pValue As Double, ByVal pUnits As DalreliaGeneral.eUnitsTime)
        'set value with new units
        mDimensionUnits = pUnits
        SetDimensionValue = pValue
    End Sub

    Public ReadOnly Property DimensionUnits() As DalreliaGeneral.eUnitsTime
        'the last time units that were set
        Get
            Return mDimensionUnits
        End Get
    End Property
    ''' <summary>
    ''' Converts Value into days using the units already held in mDimensionUnits, and work units
    ''' divide by the work-per-day constants. A unit that no Case covers leaves mDimensionValue
    ''' unchanged. For example, with Hours set, 36 becomes 36 / 24 = 1.5 days.
    ''' </summary>
    Public WriteOnly Property SetDimensionValue() As Double
        Set(ByVal Value As Double)
            'set the dimension with the specified units
            Select Case mDimensionUnits
                Case DalreliaGeneral.eUnitsTime.Seconds
                    mDimensionValue = Value / conSecondsPerDay
                Case DalreliaGeneral.eUnitsTime.WorkSeconds
                    mDimensionValue = Value / conWorkSecondsPerDay
                Case DalreliaGeneral.eUnitsTime.Minutes
                    mDimensionValue = Value / conMinutesPerDay
                Case DalreliaGeneral.eUnitsTime.WorkMinutes
                    mDimensionValue = Value / conWorkMinutesPerDay
                Case DalreliaGeneral.eUnitsTime.Hours
                    mDimensionValue = Value / 24.0#
                Case DalreliaGeneral.eUnitsTime.WorkHours
                    mDimensionValue = Value / conWorkHoursPerDay
                ' Both day units store the count as it is; the 5-day and 7-day distinction only
                ' matters for the week conversions below.
                Case DalreliaGeneral.eUnitsTime.Days5d, DalreliaGeneral.eUnitsTime.Days7d
                    mDimensionValue = Value
                Case DalreliaGeneral.eUnitsTime.Weeks5d
                    mDimensionValue = Value * 5.0#
                Case DalreliaGeneral.eUnitsTime.Weeks7d
                    mDimensionValue = Value * 7.0#
                ' Months and years use fixed lengths of 30 and 365 days, so 12 months store 360
                ' days and read back as about 0.986 years.
                Case DalreliaGeneral.eUnitsTime.Months
                    mDimensionValue = Value * 30.0#
                Case DalreliaGeneral.eUnitsTime.Years
                    mDimensionValue = Value * 365.0#
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Each unit property from here down ignores mDimensionUnits. Its getter scales the day count
    ''' by that unit's factor and its setter applies the inverse, so setting a value and then
    ''' reading it returns the same figure, apart from floating-point rounding.
    ''' </summary>
    Public Property Seconds() As Double
        'set the dimension with seconds
        Get
            Return mDimensionValue * conSecondsPerDay
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value / conSecondsPerDay
        End Set
    End Property
    Public Property WorkSeconds() As Double
        'set the dimension with WorkSeconds
        Get
            Return mDimensionValue * conWorkSecondsPerDay
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value / conWorkSecondsPerDay
        End Set
    End Property
    Public Property Minutes() As Double
        'set the dimension with minutes
        Get
            Return mDimensionValue * conMinutesPerDay
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value / conMinutesPerDay
        End Set
    End Property
    Public Property WorkMinutes() As Double
        'set the dimension with minutes
        Get
            Return mDimensionValue * conWorkMinutesPerDay
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value / conWorkMinutesPerDay
        End Set
    End Property

    Public Property Hours() As Double
        'set the dimension with hours
        Get
            Return mDimensionValue * 24.0#
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value / 24.0#
        End Set
    End Property
    Public Property WorkHours() As Double
        'set the dimension with hours
        Get
            Return mDimensionValue * conWorkHoursPerDay
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value / conWorkHoursPerDay
        End Set
    End Property
    Public Property Days() As Double
        'set the dimension with days
        Get
            Return mDimensionValue
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value
        End Set
    End Property
    Public Property Weeks5d() As Double
        'set the dimension with weeks
        Get
            Return mDimensionValue / 5.0#
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value * 5.0#
        End Set
    End Property
    Public Property Weeks7d() As Double
        'set the dimension with weeks
        Get
            Return mDimensionValue / 7.0#
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value * 7.0#
        End Set
    End Property
    Public Property Months() As Double
        'set the dimension with months
        Get
            Return mDimensionValue / 30.0#
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value * 30.0#
        End Set
    End Property
    Public Property Years() As Double
        'set the dimension with years
        Get
            Return mDimensionValue / 365.0#
        End Get
        Set(ByVal Value As Double)
            mDimensionValue = Value * 365.0#
        End Set
    End Property

    ''' <summary>
    ''' As the Default property, it lets an instance indexed with a unit return the value in that
    ''' unit, using the same factors as SetDimensionValue. A unit that no Case covers falls out of
    ''' the Get and returns 0.
    ''' </summary>
    Default Public ReadOnly Property GetValueDouble(ByVal pUnits As DalreliaGeneral.eUnitsTime) As Double
        'get time dimension value in specified units, ignores mDimensionUnits
        Get
            Select Case pUnits
                Case DalreliaGeneral.eUnitsTime.Seconds
                    Return mDimensionValue * conSecondsPerDay
                Case DalreliaGeneral.eUnitsTime.WorkSeconds
                    Return mDimensionValue * conWorkSecondsPerDay
                Case DalreliaGeneral.eUnitsTime.Minutes
                    Return mDimensionValue * conMinutesPerDay
                Case DalreliaGeneral.eUnitsTime.WorkMinutes
                    Return mDimensionValue * conWorkMinutesPerDay
                Case DalreliaGeneral.eUnitsTime.Hours
                    Return mDimensionValue * 24.0#
                Case DalreliaGeneral.eUnitsTime.WorkHours
                    Return mDimensionValue * conWorkHoursPerDay
                Case DalreliaGeneral.eUnitsTime.Days5d, DalreliaGeneral.eUnitsTime.Days7d
                    Return mDimensionValue
                Case DalreliaGeneral.eUnitsTime.Weeks5d
                    Return mDimensionValue / 5.0#
                Case DalreliaGeneral.eUnitsTime.Weeks7d
                    Return mDimensionValue / 7.0#
                Case DalreliaGeneral.eUnitsTime.Months
                    Return mDimensionValue / 30.0#
                Case DalreliaGeneral.eUnitsTime.Years
                    Return mDimensionValue / 365.0#
            End Select
        End Get
    End Property
    Public ReadOnly Property GetValueSingle(ByVal pUnits As DalreliaGeneral.eUnitsTime) As Single
        Get
            Dim lval As Double
            lval = GetValueDouble(pUnits)
            ' CSng keeps only about seven significant digits, so large second counts lose
            ' precision.
            Return CSng(lval)
        End Get
    End Property
    Public ReadOnly Property GetValueInteger(ByVal pUnits As DalreliaGeneral.eUnitsTime) As Integer
        Get
            Dim lval As Double
            lval = GetValueDouble(pUnits)
            ' CInt rounds to the nearest integer and sends halves to the even number, so 2.5 gives
            ' 2 and 3.5 gives 4. A value outside the Integer range raises an OverflowException.
            Return CInt(lval)
        End Get
    End Property
End Class
