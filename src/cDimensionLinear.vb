' Holds one length, converting it to inches on input and keeping the result in Single, Double and
' Integer fields at once. Each constructor records which numeric type it was given in
' mDimensionType, along with the input units and pixels per inch. It then assigns the value
' through the matching write-only property, which converts it to inches and fills all three
' fields. The Value properties read the field chosen by mDimensionType and convert from inches to
' the units the caller asks for, so the input units affect only how a value is stored.
Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

<Serializable()> _
Public Class cDimensionLinear
    ''' <summary>
    ''' The same length in inches at three precisions; each setter writes all three, with the
    ''' Integer copy rounded to whole inches.
    ''' </summary>
    Private mDimensionSingleInches As Single
    Private mDimensionDoubleInches As Double
    Private mDimensionIntegerInches As Integer

    ''' <summary>
    ''' Units that the setters read incoming values in; the Value properties ignore it and take
    ''' their output units as a parameter.
    ''' </summary>
    Private mDimensionUnits As DalreliaGeneral.eUnitsLinear
    Private mDimensionType As DalreliaGeneral.eDimension
    ''' <summary>
    ''' Divides on input and multiplies on output for Pixels, so it must be nonzero whenever either
    ''' side uses Pixels.
    ''' </summary>
    Private mPixelsPerInch As Integer
    ''' <summary>
    ''' Not read by the conversions: each instance converts pixels at mPixelsPerInch, the pixels
    ''' per inch given to its constructor.
    ''' </summary>
    <NonSerializedAttribute()> Public Shared sPixelsPerInch As Integer

    Sub New(ByVal pSingle As Single, ByVal pUnits As DalreliaGeneral.eUnitsLinear, Optional ByVal pPixelsPerInch As Integer = 96)
        mDimensionType = DalreliaGeneral.eDimension.TypeSingle
        mDimensionUnits = pUnits
        ' Must be set before the value is assigned, because the setter's Pixels branch divides by
        ' it; the other two constructors keep the same order.
        mPixelsPerInch = pPixelsPerInch
        DimensionSingle = pSingle
    End Sub

    Sub New(ByVal pDouble As Double, ByVal pUnits As DalreliaGeneral.eUnitsLinear, Optional ByVal pPixelsPerInch As Integer = 96)
        mDimensionType = DalreliaGeneral.eDimension.TypeDouble
        mDimensionUnits = pUnits
        mPixelsPerInch = pPixelsPerInch
        DimensionDouble = pDouble
    End Sub

    Sub New(ByVal pInteger As Integer, ByVal pUnits As DalreliaGeneral.eUnitsLinear, Optional ByVal pPixelsPerInch As Integer = 96)
        mDimensionType = DalreliaGeneral.eDimension.TypeInteger
        mDimensionUnits = pUnits
        mPixelsPerInch = pPixelsPerInch
        DimensionInteger = pInteger
    End Sub
    ''' <summary>
    ''' Converts Value to inches by the current input units (25.4 mm, or mPixelsPerInch pixels, per
    ''' inch) and derives the Single and Integer copies from that result.
    ''' </summary>
    Public WriteOnly Property DimensionDouble() As Double
        Set(ByVal Value As Double)
            Select Case mDimensionUnits
                Case DalreliaGeneral.eUnitsLinear.Inches
                    mDimensionDoubleInches = Value
                Case DalreliaGeneral.eUnitsLinear.Millimeters
                    mDimensionDoubleInches = Value / 25.4
                Case DalreliaGeneral.eUnitsLinear.Pixels
                    mDimensionDoubleInches = Value / mPixelsPerInch
            End Select
            mDimensionSingleInches = CType(mDimensionDoubleInches, Single)
            ' CType to Integer rounds to the nearest whole inch, with ties going to even: 254 mm
            ' gives 10, while 10 mm gives 0.3937 and so 0.
            mDimensionIntegerInches = CType(mDimensionDoubleInches, Integer)
        End Set
    End Property
    ''' <summary>
    ''' Replaces the value and sets the input units for it and for later setter calls. A Double,
    ''' Single or Integer goes to its matching setter; anything else, Nothing included, leaves the
    ''' object unchanged. mDimensionType keeps the constructor's choice, so an instance built from
    ''' an Integer and then given 0.4 as a Double reads back 0.
    ''' </summary>
    Public Sub DimensionValue(ByVal pValue As Object, ByVal pUnits As DalreliaGeneral.eUnitsLinear)
        If TypeOf pValue Is Double Then
            mDimensionUnits = pUnits
            DimensionDouble = pValue

        ElseIf TypeOf pValue Is Single Then
            mDimensionUnits = pUnits
            DimensionSingle = pValue
        ElseIf TypeOf pValue Is Integer Then
            mDimensionUnits = pUnits
            DimensionInteger = pValue
        Else
            Exit Sub
        End If
    End Sub


    Public WriteOnly Property DimensionSingle() As Single
        Set(ByVal Value As Single)
            Select Case mDimensionUnits
                Case DalreliaGeneral.eUnitsLinear.Inches
                    mDimensionSingleInches = Value
                Case DalreliaGeneral.eUnitsLinear.Millimeters
                    mDimensionSingleInches = Value / 25.4F
                Case DalreliaGeneral.eUnitsLinear.Pixels
                    mDimensionSingleInches = Value / mPixelsPerInch
            End Select

            mDimensionDoubleInches = mDimensionSingleInches
            mDimensionIntegerInches = mDimensionSingleInches
        End Set
    End Property

    ''' <summary>
    ''' Divides in Single and rounds before storing, so all three fields hold a whole number: 144
    ''' pixels at 96 per inch is 1.5, stored as 2, and 48 pixels is 0.5, stored as 0.
    ''' </summary>
    Public WriteOnly Property DimensionInteger() As Integer
        Set(ByVal Value As Integer)
            Select Case mDimensionUnits
                Case DalreliaGeneral.eUnitsLinear.Inches
                    mDimensionIntegerInches = Value
                Case DalreliaGeneral.eUnitsLinear.Millimeters
                    mDimensionIntegerInches = Value / 25.4F
                Case DalreliaGeneral.eUnitsLinear.Pixels
                    mDimensionIntegerInches = Value / CSng(mPixelsPerInch)
            End Select
            mDimensionDoubleInches = mDimensionIntegerInches
            mDimensionSingleInches = mDimensionIntegerInches
        End Set
    End Property

    ''' <summary>
    ''' Default property, so an instance can be indexed directly by units. It scales the inch field
    ''' for the constructor's type: 10 inches returns 254 for Millimeters and 960 for Pixels at 96
    ''' per inch. An unrecognised unit returns 0.
    ''' </summary>
    Default Public ReadOnly Property ValueDouble(ByVal pUnits As DalreliaGeneral.eUnitsLinear) As Double
        Get
            Dim aValue As Double
            Select Case mDimensionType
                Case DalreliaGeneral.eDimension.TypeDouble
                    aValue = mDimensionDoubleInches
                Case DalreliaGeneral.eDimension.TypeSingle
                    aValue = mDimensionSingleInches
                Case DalreliaGeneral.eDimension.TypeInteger
                    aValue = mDimensionIntegerInches
            End Select

            Select Case pUnits
                Case DalreliaGeneral.eUnitsLinear.Inches
                    Return aValue
                Case DalreliaGeneral.eUnitsLinear.Millimeters
                    Return aValue * 25.4
                Case DalreliaGeneral.eUnitsLinear.Pixels
                    Return aValue * mPixelsPerInch
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Same as ValueDouble but in Single arithmetic; a Double-type value is narrowed to Single
    ''' before scaling.
    ''' </summary>
    Public ReadOnly Property ValueSingle(ByVal pUnits As DalreliaGeneral.eUnitsLinear) As Single
        Get
            Dim aValue As Single
            Select Case mDimensionType
                Case DalreliaGeneral.eDimension.TypeDouble
                    aValue = mDimensionDoubleInches
                Case DalreliaGeneral.eDimension.TypeSingle
                    aValue = mDimensionSingleInches
                Case DalreliaGeneral.eDimension.TypeInteger
                    aValue = mDimensionIntegerInches
            End Select

            Select Case pUnits
                Case DalreliaGeneral.eUnitsLinear.Inches
                    Return aValue
                Case DalreliaGeneral.eUnitsLinear.Millimeters
                    Return aValue * 25.4F
                Case DalreliaGeneral.eUnitsLinear.Pixels
                    Return aValue * mPixelsPerInch
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Scales in Single and rounds only the final result, so 0.3937 stored inches read back as 10
    ''' for Millimeters but 0 for Inches.
    ''' </summary>
    Public ReadOnly Property ValueInteger(ByVal pUnits As DalreliaGeneral.eUnitsLinear) As Integer
        Get
            Dim aValue As Single
            Select Case mDimensionType
                Case DalreliaGeneral.eDimension.TypeDouble
                    aValue = mDimensionDoubleInches
                Case DalreliaGeneral.eDimension.TypeSingle
                    aValue = mDimensionSingleInches
                Case DalreliaGeneral.eDimension.TypeInteger
                    aValue = mDimensionIntegerInches
            End Select

            Select Case pUnits
                Case DalreliaGeneral.eUnitsLinear.Inches
                    Return aValue
                Case DalreliaGeneral.eUnitsLinear.Millimeters
                    Return aValue * 25.4F
                Case DalreliaGeneral.eUnitsLinear.Pixels
                    Return aValue * mPixelsPerInch
            End Select
        End Get
    End Property

End Class
