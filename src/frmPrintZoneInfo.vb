' Shows print zone details as plain text for inspection. Each constructor writes a "New Form N"
' tag first. The two-argument versions also show the selected zone's ID and printer.
' DisplayPrintZones runs only when the collection is non-null and non-empty, because it reads
' mPrintZones directly. On load the form is centred on ofMain.
Option Strict On
Public Class frmPrintZoneInfo
    ' this class is used to view info for printzones
    ' it can be opened with either the project's printzone collection or a specific printzone 
    ' or both

#Region " Member Variables "
    ''' <summary>
    ''' May be Nothing. It is only used by DisplayPrintZones, which the constructors call only after
    ''' checking it.
    ''' </summary>
    Dim mPrintZones As colPrintZones
#End Region

#Region " Constructor "
    Public Sub New(ByVal pPrintZones As colPrintZones)
        MyBase.New()
        ' Must come before any use of txtPrintZones, which InitializeComponent creates.
        Me.InitializeComponent()
        mPrintZones = pPrintZones
        Me.txtPrintZones.Text = "New Form 1" & vbCrLf & vbCrLf
        If pPrintZones Is Nothing Then
            Me.txtPrintZones.Text &= "PrintZones is Null" & vbCrLf & vbCrLf
        Else
            If pPrintZones.Count > 0 Then
                Me.txtPrintZones.Text &= "Loading PrintZones:" & vbCrLf
                Me.DisplayPrintZones()
            Else
                Me.txtPrintZones.Text &= "No Print Zones Defined" & vbCrLf & vbCrLf
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the same text as the constructor that takes the arguments in the other order, apart
    ''' from the "New Form" number.
    ''' </summary>
    Public Sub New(ByVal pPrintZone As cPrintZone, ByVal pPrintZones As colPrintZones)
        MyBase.New()
        Me.InitializeComponent()
        mPrintZones = pPrintZones
        Me.txtPrintZones.Text = "New Form 2" & vbCrLf & vbCrLf

        If pPrintZone Is Nothing Then
            Me.txtPrintZones.Text &= "Selected PrintZone is Null" & vbCrLf & vbCrLf
        Else
            Me.txtPrintZones.Text &= "Selected PrintZone: " & pPrintZone.ID & "  Printer: " & pPrintZone.PrinterName & vbCrLf & vbCrLf
        End If

        If pPrintZones Is Nothing Then
            Me.txtPrintZones.Text &= "PrintZones is Null"
        Else
            If pPrintZones.Count > 0 Then
                Me.txtPrintZones.Text &= "Loading PrintZones:" & vbCrLf
                Me.DisplayPrintZones()
            Else
                Me.txtPrintZones.Text &= "No Print Zones Defined"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The argument order is reversed from the other two-argument constructor, but the output is
    ''' the same except for the tag.
    ''' </summary>
    Public Sub New(ByVal pPrintZones As colPrintZones, ByVal pPrintZone As cPrintZone)
        MyBase.New()
        Me.InitializeComponent()
        mPrintZones = pPrintZones
        Me.txtPrintZones.Text = "New Form 3" & vbCrLf & vbCrLf
        If pPrintZone Is Nothing Then
            Me.txtPrintZones.Text &= "Selected PrintZone is Null" & vbCrLf & vbCrLf
        Else
            Me.txtPrintZones.Text &= "Selected PrintZone: " & pPrintZone.ID & "  Printer: " & pPrintZone.PrinterName & vbCrLf & vbCrLf
        End If

        If pPrintZones Is Nothing Then
            Me.txtPrintZones.Text &= "PrintZones is Null"
        Else
            If pPrintZones.Count > 0 Then
                Me.txtPrintZones.Text &= "Loading PrintZones:" & vbCrLf
                Me.DisplayPrintZones()
            Else
                Me.txtPrintZones.Text &= "No Print Zones Defined"
            End If
        End If
    End Sub

#End Region

#Region " Other Methods "
    Private Sub DisplayPrintZones()
        ' Appends a count line, then one "Zone/Printer" line for each entry in PrintZoneList,
        ' after whatever the constructor has already written.
        Me.txtPrintZones.Text &= Me.mPrintZones.Count & " printers defined" & vbCrLf & vbCrLf
        For Each pPZ As cPrintZone In Me.mPrintZones.PrintZoneList
            With Me.txtPrintZones
                .Text &= "Zone: " & pPZ.ID & "  Printer: " & pPZ.PrinterName & vbCrLf
            End With
        Next

        Me.Refresh()
    End Sub
#End Region

#Region " Events "
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmPrintZoneInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'position the form centered on the main window
        Top = ofMain.Top + ofMain.Height \ 2 - Height \ 2
        Left = ofMain.Left + ofMain.Width \ 2 - Width \ 2
    End Sub
#End Region

End Class
