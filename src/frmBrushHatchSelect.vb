' Dialog for choosing a hatch pattern and its fore and back colours. On load it builds one small
' rectangle sample for each HatchStyle value, each with its own HatchBrush in the starting
' colours, and stacks them in columns. The sample matching the starting style begins selected.
' Clicking a sample selects it through the collection's hit test and repaints the preview box. The
' colour boxes and transparency sliders recolour every sample. OK copies the selected sample's
' brush style and colours into the fields the read-only properties return, and closing disposes
' the samples' brushes, pen and caption font.
Imports System
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging




<Serializable()> Public Class frmBrushHatchSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Not serialized with the form; its properties supply and keep the colour dialog's custom
    ''' colours.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject

    ' Add new properties after this comment
    Dim currentShape As cShape
    Private shapes As colShapeCollection
    ''' <summary>
    ''' Distance from the selected shape's top-left corner to the mouse point, recorded on each
    ''' mouse down that selects or grabs a shape.
    ''' </summary>
    Dim clickOffsetX As Integer
    Dim clickOffsetY As Integer




    Dim isDragging As Boolean
    ''' <summary>
    ''' Set when a mouse down lands on the selected shape's focus border.
    ''' </summary>
    Dim isResizing As Boolean
    Dim resizingMode As cShape.HitSpot
    ' Font to use for drawing captions.
    Dim captionFont As Font
    Private mNewHatchBrush As HatchBrush
    Private mHatchStyle As HatchStyle
    Private mForeColor As Color
    Private mBackColor As Color
    ''' <summary>
    ''' The colour and transparency handlers return at once while this is False.
    ''' </summary>
    Private bFormLoaded As Boolean
    ''' <summary>
    ''' Area of the preview box that is filled with the selected sample's brush.
    ''' </summary>
    Private mHatchBox As Rectangle

    ''' <summary>
    ''' Opens the selector on the current hatch colours and style; they are the results until a
    ''' sample is chosen and OK pressed.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pForeColor As Color, ByVal pBackColor As Color, ByVal pHatchStyle As HatchStyle)
        InitializeComponent()
        ' These values are what the properties return after Cancel, or after OK with no sample
        ' selected.
        mProject = pProject
        mForeColor = pForeColor
        mBackColor = pBackColor
        mHatchStyle = pHatchStyle
    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ' Colour handlers may already have changed mForeColor and mBackColor, so those values
        ' stand when nothing is selected.
        If currentShape IsNot Nothing Then
            mHatchStyle = currentShape.HatchPatternBrush.HatchStyle
            mForeColor = currentShape.HatchPatternBrush.ForegroundColor
            mBackColor = currentShape.HatchPatternBrush.BackgroundColor
        End If
        Me.Close()
    End Sub

    Public ReadOnly Property SelectedHatchStyle() As HatchStyle
        Get
            Return mHatchStyle
        End Get
    End Property

    Public ReadOnly Property SelectedForeColor() As Color
        Get
            Return mForeColor
        End Get
    End Property

    Public ReadOnly Property SelectedBackColor() As Color
        Get
            Return mBackColor
        End Get
    End Property

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' Clear the selection flags.
    Private Sub ClearSelectedShape()
        ' Invalidating the shape's largest region makes the next paint erase its selection marks.
        If currentShape IsNot Nothing Then
            currentShape.Selected = False
            Me.Invalidate(currentShape.GetLargestPossibleRegion())
        End If
        currentShape = Nothing
    End Sub

    Private Sub frmBrushHatchSelect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Dispose of the brushes, the outline pen and the font.
        For Each shape As cShape In shapes
            ' The brushes and the shared pen belong to the samples and are freed here with the dialog.
            If shape.OutlinePen IsNot Nothing Then shape.OutlinePen.Dispose()
            Dim surfaceBrush As SolidBrush = shape.SurfaceBrush
            If surfaceBrush IsNot Nothing Then surfaceBrush.Dispose()
            Dim HatchBrush As HatchBrush = shape.HatchPatternBrush
            If HatchBrush IsNot Nothing Then HatchBrush.Dispose()
        Next shape
        captionFont.Dispose()
    End Sub

    'form load builds a sample shape for each hatch style
    Private Sub frmBrushHatchSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim hType As HatchStyle
        Dim hBrush As HatchBrush
        Dim shape As cShape
        Dim x, y As Integer
        ' One pen is shared as the outline of every sample.
        Dim myPen As Pen = New Pen(System.Drawing.Color.Black, 1)

        y = 20 : x = 20
        shape = Nothing

        ' Centres the dialog over the main form; for example, a main Top of 100 and Height of 600
        ' with a dialog Height of 400 gives 100 + 300 - 200 = 200.
        Me.Top = CInt(MainModule.ofMain.Top + MainModule.ofMain.Height / 2 - Me.Height / 2)
        Me.Left = CInt(MainModule.ofMain.Left + MainModule.ofMain.Width / 2 - Me.Width / 2)

        For Each hType In [Enum].GetValues(GetType(HatchStyle))
            hBrush = New HatchBrush(hType, Me.mForeColor, Me.mBackColor)
            shape = New RectangleShape()

            shape.Size = New Size(40, 20)
            shape.HatchPatternBrush = hBrush
            shape.Location = New Point(x, y)
            shape.Name = hType.ToString()
            shape.OutlinePen = myPen
            ' If more than one sample matches, the later one replaces the earlier as the
            ' selection.
            If hType = mHatchStyle Then
                If currentShape IsNot Nothing Then currentShape.Selected = False
                shape.Selected = True
                currentShape = shape
            End If

            shapes.Add(shape)
            ' Samples sit 30 pixels apart, and a new column starts 180 pixels right once y + 100
            ' passes the client height; with a height of 400, y runs 20, 50, … 290, giving ten
            ' samples per column.
            y += 30
            If y + 100 > Me.ClientSize.Height Then
                y = 20
                x += 180
            End If
        Next hType
    End Sub


    Private Sub frmBrushHatchSelect_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown

        Dim hitType As cShape.HitSpot
        Dim shouldCatchClickedEvent As Integer = 0

        ' See if we're over the focus shape's manipulation
        ' regions but don't check if that shape is nothing.
        If currentShape IsNot Nothing Then
            If currentShape.Selected Then
                If currentShape.HitTestFocusBorder(New Point(e.X, e.Y), hitType) Then
                    ' We're over a manipulation point of this focus shape.
                    ' Let it process mouse downs.
                    shouldCatchClickedEvent = 1
                End If
            End If
        End If

        ' The name is misleading: this is True only when the press is on the selected shape's
        ' focus border, whichever mouse button was used.
        Dim leftButton As Boolean = (shouldCatchClickedEvent <> 0)
        If leftButton Then
            clickOffsetX = e.X - currentShape.Location.X
            clickOffsetY = e.Y - currentShape.Location.Y
            isResizing = True
        Else    ' Not over a manipulation region. See if we're over a shape.
            ' The old selection is cleared before the hit test, so a click on empty space leaves
            ' nothing selected.
            ClearSelectedShape()

            Me.currentShape = Me.shapes.HitTest(New Point(e.X, e.Y))
            If currentShape IsNot Nothing Then
                ' Start dragging the shape.
                currentShape.Selected = True

                Me.Invalidate(currentShape.GetLargestPossibleRegion())
                clickOffsetX = e.X - currentShape.Location.X
                clickOffsetY = e.Y - currentShape.Location.Y


                ' Repaints the preview so pbxHatch_Paint fills it with the newly selected brush;
                ' this happens only when a sample was hit.
                Me.pbxHatch.Refresh()

            End If   ' currentShape.HitTest(...)
        End If   ' result is leftButton

    End Sub


    Private Sub frmBrushHatchSelect_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        For Each shape As cShape In shapes
            ' Only samples inside the clip area are redrawn, so invalidating one shape's region
            ' repaints just that sample.
            If e.ClipRectangle.IntersectsWith(shape.GetLargestPossibleRegion()) Then
                shape.Render(e.Graphics)
                ' Display the shape name.
                e.Graphics.DrawString(shape.Name, captionFont, Brushes.Black, 50 + shape.Location.X, shape.Location.Y + 5)
            End If
        Next shape

    End Sub

    Private Sub txtHatchColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHatchForeColor.Click, txtHatchBackColor.Click
        Dim transp As Integer

        If Not bFormLoaded Then Exit Sub

        ' Both colour boxes share this handler; the box's Name decides which colour changes.
        Dim tbx As TextBox = sender
        Dim cd As New ColorDialog

        cd.Color = tbx.BackColor
        ' Custom colours are passed into the dialog and saved back to the project, so they persist
        ' between uses.
        If mProject.Properties.CustomColors IsNot Nothing Then
            If mProject.Properties.CustomColors.Length > 0 Then
                cd.CustomColors = mProject.Properties.CustomColors
            End If
        End If

        Dim result As DialogResult = cd.ShowDialog()
        If result = DialogResult.OK Then
            tbx.BackColor = cd.Color
            If cd.CustomColors.Length > 0 Then
                mProject.Properties.CustomColors = cd.CustomColors
            End If


            If tbx.Name = "txtHatchForeColor" Then
                ' Converts the slider percentage to alpha: 0 gives 255 (opaque) and 100 gives 0. A
                ' value of 50 gives 255 - 127.5 = 127.5, which rounds to 128 when assigned to the
                ' Integer.
                transp = 255 - (tbrForeTransp.Value * 255 / 100)

                For Each shape As cShape In shapes
                    ' The new colour takes its RGB from the picked colour and its alpha from the
                    ' slider, and is applied to every sample.
                    mForeColor = Color.FromArgb(transp, tbx.BackColor)
                    shape.ForeColor = mForeColor
                Next
            ElseIf tbx.Name = "txtHatchBackColor" Then
                transp = 255 - (tbrBackTransp.Value * 255 / 100)
                For Each shape As cShape In shapes
                    mBackColor = Color.FromArgb(transp, tbx.BackColor)
                    shape.BackColor = mBackColor
                Next

            End If
            Me.Refresh()
        End If
        cd.Dispose()

    End Sub

    Private Sub tbrForeTransp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbrForeTransp.MouseUp
        If Not bFormLoaded Then Exit Sub
        Dim viewTransp As Integer = 255 - (tbrForeTransp.Value * 255 / 100)
        ' Keeps the current fore colour's RGB and replaces only its alpha.
        mForeColor = Color.FromArgb(viewTransp, mForeColor)

        If viewTransp >= 0 And viewTransp <= 255 Then
            For Each shape As cShape In shapes
                shape.ForeColor = mForeColor
            Next
            Me.Refresh()
        End If
    End Sub

    Private Sub tbrBackTransp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbrBackTransp.MouseUp
        If Not bFormLoaded Then Exit Sub

        Dim viewTransp As Integer = 255 - (tbrBackTransp.Value * 255 / 100)
        ' Same alpha computation as the fore slider, applied to the back colour of every sample.
        mBackColor = Color.FromArgb(viewTransp, mBackColor)
        If viewTransp >= 0 And viewTransp <= 255 Then
            For Each shape As cShape In shapes
                shape.BackColor = mBackColor
            Next
            Me.Refresh()
        End If
    End Sub

    Private Sub pbxHatch_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxHatch.Paint
        ' With no selection, the preview is cleared to WhiteSmoke; otherwise mHatchBox is filled
        ' with the selected sample's brush.
        If currentShape Is Nothing Then
            e.Graphics.Clear(Color.WhiteSmoke)
        Else
            e.Graphics.FillRectangle(currentShape.HatchPatternBrush, mHatchBox)
        End If
    End Sub
End Class
