Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text

<Serializable()> Partial Public Class cImage
    ''' <summary>
    ''' Identifies the image within its project. Clone resets it to 0.
    ''' </summary>
    Private mID As Long 'unique ID
    Private mGUID As Guid 'globally Unique ID

    Private mImageFile As String
    Private mBorderStyle As BorderStyle
    Private mDisplayBorderLine As Boolean 'true to display border lines when on is on
    Private mBorderLineStyle As cLineStyle 'line for image border
    Private mBorderLineColor As Color         'color for border lines

    Private mImageLocation As Point 'upper left of image, on screen coordinates, set during drawing
    Private mImageSize As Size 'image size. will change when zoom changes
    Private mImageSizeMode As PictureBoxSizeMode 'how to adjust the image if the size does not match the size the image was created at

    'used to create a copy of the image to display
    Private mImagePictureBox As PictureBox
    Private mSelected As Boolean 'true if selected
    Private mStartDay As cCalendarDay
    Private mStartDate As Date
    Private mStartRowID As Long
    Private mStartRow As cChartRow
    'indicated image is over handle, only one can be selected at a time
    Private mMoveRect As RectangleF         'screen coordinates of move handle
    Private mMoveCorner As RectangleF       'screen coordinates of move handle
    Private mMoving As Boolean              'true when this image is being moved
    'variables used while image is being moved
    Private mMoveToDay As cCalendarDay
    Private mMoveToDate As Date
    Private mMoveToRow As cChartRow
    Private mMoveToRowID As Long
    Private mImageRect As Rectangle          'size and position of image in units used to position image, not necessarily screen pixel coordinates 
    Private mImageRectDrawn As RectangleF    'screen pixels size to display
    Private mHide As Boolean                 'true if image is not visible
    'information about how and where the image is hidden.
    Private mHiddenRect As Rectangle      'location of hidden image area
    Private mHiddenColor As Color   'color of hidden image
    Private mHiddenFont As Font             'font of the hidden image area

    Private mXChartOffsetInitial As Single
    Private mYChartOffsetInitial As Single
    Private mDayWidthPixelsInitial As Single
    Private mRowHeightPixelsInitial As Single
    Private mPixelsXperInchInitial As Integer
    Private mPixelsYperInchInitial As Integer
    Private mImageWidthInches As Single 'image width in inches, used to create for new screen size
    Private mImageHeightInches As Single 'image Height in inches, used to create for new screen size

    ''' <summary>
    ''' Stored as whole pixels. The Single properties round through CInt, so 2.5 becomes 2.
    ''' </summary>
    Private mImageDeltaXLoc As Integer = 0 'Delta X from pointer to the Image.X coordinate
    Private mImageDeltaYLoc As Integer = 0 'Delta Y from pointer to the Image.Y coordinate
    Private mMoveHandleSelected As Boolean 'true when the move handle is selected
    Private mExpandHandleSelected As Boolean 'true when the expand handle is selected

    Private mDrawn As Boolean = False
    Private mImageNotFound As Boolean = False
    ''' <summary>
    ''' These fields are not serialized. ResetCollectionsAfterLoad restores mChart and mProject, and
    ''' UpdatePensAndBrushes recreates the pens and brushes.
    ''' </summary>
    <NonSerialized()> Private mExpandRect As RectangleF               'screen coordinates of move handle
    <NonSerialized()> Private mBorderLinePen As Pen                     'pen for the border
    <NonSerialized()> Private mImageSelectedPen As Pen                     'pen for the image when selected
    <NonSerialized()> Private mHiddenBrush As SolidBrush                'brush for the image hidden background
    <NonSerialized()> Private mHandleBrush As SolidBrush                'brush for the image caption font
    <NonSerialized()> Private mChart As frmChart
    <NonSerialized()> Private mProject As cDalreliaProject

    ''' <summary>
    ''' This constructor leaves mBorderLineStyle and mImagePictureBox as Nothing. They must be
    ''' assigned before SetImageDefaults, ResetPensAndBrushes, BorderLinePen, Clone, Save or
    ''' GetPictureFromFile is used.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mProject = pProject
        mGUID = Guid.NewGuid
        mPixelsXperInchInitial = CInt(sPixelsXPerInch)
        mPixelsYperInchInitial = CInt(sPixelsYPerInch)
    End Sub
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pStartDay As cCalendarDay, ByVal pStartRow As cChartRow)
        mProject = pProject
        mGUID = Guid.NewGuid
        mStartDay = pStartDay
        mStartRow = pStartRow
        mPixelsXperInchInitial = CInt(sPixelsXPerInch)
        mPixelsYperInchInitial = CInt(sPixelsYPerInch)
        InitializeImage()

    End Sub
    ''' <summary>
    ''' Requires mImagePictureBox to be set first. If the file is missing, only mImageNotFound is
    ''' set; mImageFile and the current picture stay as they were.
    ''' </summary>
    Public Sub GetPictureFromFile(ByVal pFilename As String)
        With mImagePictureBox
            If File.Exists(pFilename) Then 'make sure image still exists
                mImageNotFound = False
                mImageFile = pFilename
                ' A Bitmap built from a file keeps that file locked until the bitmap is disposed.
                Dim lBmp As New Bitmap(mImageFile)
                Dim lOldImage As Image = .Image
                .Image = lBmp
                If lOldImage IsNot Nothing Then lOldImage.Dispose()
                .Location = mImageLocation
                Return
            End If
            mImageNotFound = True
        End With
    End Sub
    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal Value As Long)
            mID = Value
        End Set
    End Property
    Public Property gID() As Guid 'globally Unique ID
        Get
            Return mGUID
        End Get
        Set(ByVal value As Guid)
            mGUID = value
        End Set
    End Property
    Public ReadOnly Property globalID() As String
        Get
            Return mGUID.ToString
        End Get
    End Property

    Public Property ImagePictureBox() As PictureBox
        'picture box used to hold the image
        Get
            Return mImagePictureBox
        End Get
        Set(ByVal Value As PictureBox)
            mImagePictureBox = Value
        End Set
    End Property
    Public Property ImageLocation() As System.Drawing.Point
        'top left corner of the image
        Get
            Return mImageLocation
        End Get
        Set(ByVal Value As Point)
            mImageLocation = Value
        End Set
    End Property
    Public Property ImageSize() As System.Drawing.Size
        'image ImageSize
        Get
            Return mImageSize
        End Get
        Set(ByVal Value As Size)
            mImageSize = Value
        End Set
    End Property
    Public Property ImageSizeMode() As System.Windows.Forms.PictureBoxSizeMode
        'how to stretch the image if it does not match the size of the picture box
        Get
            Return mImageSizeMode
        End Get
        Set(ByVal Value As PictureBoxSizeMode)
            mImageSizeMode = Value
        End Set
    End Property
    Public Property ImageFile() As String
        Get
            Return mImageFile
        End Get
        Set(ByVal Value As String)
            mImageFile = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as an Integer, so fractional values round through CInt.
    ''' </summary>
    Public Property ImageDeltaXLoc() As Single
        Get
            Return mImageDeltaXLoc
        End Get
        Set(ByVal Value As Single)
            mImageDeltaXLoc = CInt(Value)
        End Set
    End Property
    Public Property ImageDeltaYLoc As Single
        Get
            Return mImageDeltaYLoc
        End Get
        Set(ByVal Value As Single)
            mImageDeltaYLoc = CInt(Value)
        End Set
    End Property
    ''' <summary>
    ''' Keeps mStartDate in step with the day. ResetCollectionsAfterLoad uses that date to find the
    ''' day object again. Nothing leaves the date unchanged.
    ''' </summary>
    Public Property StartDay() As cCalendarDay
        'settings day start day also resets the date
        Get
            Return mStartDay
        End Get
        Set(ByVal Value As cCalendarDay)
            mStartDay = Value
            If Value Is Nothing Then
            Else
                mStartDate = Value.DayDate
            End If
        End Set
    End Property
    ''' <summary>
    ''' Keeps mStartRowID in step with the row, because ResetCollectionsAfterLoad looks the row up
    ''' by that ID. Nothing leaves the ID unchanged.
    ''' </summary>
    Public Property StartRow() As cChartRow
        Get
            Return mStartRow
        End Get
        Set(ByVal Value As cChartRow)
            mStartRow = Value
            If Value Is Nothing Then
            Else
                mStartRowID = Value.ID 'make sure the ID is also updated
            End If
        End Set
    End Property
    Public Property StartRowID() As Long
        Get
            Return mStartRowID
        End Get
        Set(ByVal Value As Long)
            mStartRowID = Value
        End Set
    End Property
    Public ReadOnly Property ImageRect() As Rectangle
        Get
            Return mImageRect
        End Get
    End Property
    ''' <summary>
    ''' Assigns the fields directly rather than through StartDay and StartRow, so mStartDate and
    ''' mStartRowID are not updated here. Zeroing the deltas anchors the top left corner on the day
    ''' and row.
    ''' </summary>
    Public Function MoveToMouse(ByVal pMouseAtDay As cCalendarDay, ByVal pMouseAtRow As cChartRow) As Boolean
        'image moves so that it top left corner is at the pMouseAtDay.DayBox.Rectangle.Left
        'anchor point is top left
        If pMouseAtDay Is Nothing Or pMouseAtRow Is Nothing Then
            Return False
        End If
        mStartDay = pMouseAtDay
        mStartRow = pMouseAtRow
        mImageDeltaXLoc = 0
        mImageDeltaYLoc = 0

        Return True
    End Function

    Public Property Moving() As Boolean
        'returns true if the image is being moved
        Get
            Return mMoving
        End Get
        Set(ByVal Value As Boolean)
            mMoving = Value
        End Set
    End Property
    Public ReadOnly Property Location() As PointF
        Get
            Return mImageRect.Location
        End Get
    End Property
    Public ReadOnly Property Size() As SizeF
        Get
            Return mImageRect.Size
        End Get
    End Property
    Public ReadOnly Property Top() As Single
        'top of the border rectangle
        Get
            Return mImageRect.Top
        End Get
    End Property
    Public ReadOnly Property Left() As Single
        'left of the border rectangle
        Get
            Return mImageRect.Left
        End Get
    End Property
    Public ReadOnly Property Right() As Single
        'right of the border rectangle
        Get
            Return mImageRect.Right
        End Get
    End Property
    Public ReadOnly Property Bottom() As Single
        'bottom of the border rectangle
        Get
            Return mImageRect.Bottom
        End Get
    End Property
    Public ReadOnly Property Width() As Single
        'width of the border rectangle
        Get
            Return mImageRect.Width
        End Get
    End Property
    Public ReadOnly Property Height() As Single
        'height of the border rectangle
        Get
            Return mImageRect.Height
        End Get
    End Property
    Public Overloads Property Drawn() As Boolean
        Get
            Return mDrawn
        End Get
        Set(ByVal value As Boolean)
            mDrawn = value
        End Set
    End Property
    ''' <summary>
    ''' Copies only what SetPropertiesEqual copies. A Nothing image is ignored.
    ''' </summary>
    Public Sub CheckIn(ByVal pMasterProject As cDalreliaProject, ByVal pCheckInImage As cImage)
        'update pMasterImage to pProject's pCheckInImage
        'update all properties. Do not update any fields used to identify the images
        If pCheckInImage Is Nothing Then Return
        SetPropertiesEqual(pCheckInImage)
    End Sub
    ''' <summary>
    ''' The new image gets a fresh GUID from New. Only the fields listed are copied. mImageFile,
    ''' mImagePictureBox, mStartDate, mStartRowID, the hidden color and the hidden font keep the new
    ''' instance's values.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As cImage
        'create a new image in pProject
        Dim lNewImage As New cImage(pProject)
        With lNewImage
            'everything that can be copied
            .mBorderLineStyle = mBorderLineStyle.Clone
            ' The clone shares the same day and row objects as the source.
            .mStartDay = mStartDay
            .mStartRow = mStartRow
            .mImageSize = mImageSize
            .mImageLocation = mImageLocation
            .mXChartOffsetInitial = mXChartOffsetInitial
            .mYChartOffsetInitial = mYChartOffsetInitial
            .mDayWidthPixelsInitial = mDayWidthPixelsInitial
            .mRowHeightPixelsInitial = mRowHeightPixelsInitial
            .mMoveRect = mMoveRect
            .mMoveCorner = mMoveCorner
            .mExpandRect = mExpandRect
            .mImageDeltaXLoc = mImageDeltaXLoc
            .mImageDeltaYLoc = mImageDeltaYLoc
            .mImageWidthInches = mImageWidthInches
            .mImageHeightInches = mImageHeightInches
            'must be redrawn one chart
            .mSelected = False
            .mHide = False
            .mMoveHandleSelected = False
            .mMoving = False
            .mMoveToDay = Nothing
            .mMoveToRow = Nothing
            .mExpandHandleSelected = False
            .ID = 0
        End With
        Return lNewImage

    End Function
    ''' <summary>
    ''' This call changes state: it sets mSelected and the handle flags. Handles are tested only
    ''' when the image is already selected, so the first click selects and a later click on a handle
    ''' grabs it. The move handle is tested before the expand handle, so where they overlap the move
    ''' handle wins. A handle hit counts even outside mImageRect. An empty mImageRect never matches,
    ''' and any miss deselects the image.
    ''' </summary>
    Public Function Contains(ByVal pPt As Point) As Boolean
        If mSelected Then
            'just check the move handle, but only if the image is selected
            If mMoveRect.Contains(pPt) Then
                mMoveHandleSelected = True
                mExpandHandleSelected = False
                mSelected = True
                Return True
            Else
                mMoveHandleSelected = False
            End If
            If mExpandRect.Contains(pPt) Then
                mExpandHandleSelected = True
                mSelected = True
                Return True
            Else
                mExpandHandleSelected = False
            End If
        End If

        If Not mImageRect.IsEmpty Then
            If mImageRect.Contains(pPt) Then
                mSelected = True
                Return True
            End If
        End If
        mSelected = False
        Return False
    End Function
    ''' <summary>
    ''' Re-links the image after loading: the day is found by mStartDate and the row by mStartRowID.
    ''' A new PictureBox is created so GetPictureFromFile has one to fill.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows)

        mChart = pProject.ProjChart
        mProject = pProject
        'update start row and day to actual objects
        'start day
        mStartDay = mProject.ProjSpan.Day(mStartDate)
        'Update start Row
        mStartRow = pRows.ItemWithRowNumberOf(mStartRowID)
        'update image from image file
        mImagePictureBox = New PictureBox
        ' The size mode is applied before the image is loaded into the box.
        mImagePictureBox.SizeMode = mImageSizeMode
        ' A missing file is reported once here, and mImageFile is kept so the path is saved again
        ' unchanged.
        If File.Exists(mImageFile) Then
            GetPictureFromFile(mImageFile)
        Else
            mImageNotFound = True
            MsgBox("Image File Not Found:" & vbCrLf & mImageFile, MsgBoxStyle.Information)
        End If

        mSelected = False
    End Sub
    Public ReadOnly Property BorderLinePen() As Pen
        'image border line style
        Get
            Return mBorderLineStyle.LinePen
        End Get
    End Property
    Public Overloads Property ImageSelectedPen() As Pen
        'image border line style
        Get
            Return mImageSelectedPen
        End Get
        Set(ByVal Value As Pen)
            mImageSelectedPen = Value
        End Set
    End Property
    ''' <summary>
    ''' If any of the three objects is missing, all are recreated. Otherwise the existing ones are
    ''' only recolored.
    ''' </summary>
    Public Sub UpdatePensAndBrushes()
        If mImageSelectedPen Is Nothing Or mHandleBrush Is Nothing Or mHiddenBrush Is Nothing Then
            ResetPensAndBrushes()
        Else
            UpdateDisplayPensAndBrushes()
        End If
    End Sub
    Public Sub UpdateDisplayPensAndBrushes()
        Try
            If mHiddenBrush Is Nothing Then
                mHiddenBrush = New SolidBrush(mHiddenColor)
            Else
                mHiddenBrush.Color = mHiddenColor
            End If

            'set the pens and brushes using the color, if they have been created
            'otherwise, create them
            If mImageSelectedPen Is Nothing Then
                ' The width is converted from inches to pixels. For example, 0.02 inch at 96
                ' pixels per inch gives 1.92 pixels.
                mImageSelectedPen = New Pen(mProject.PropertiesChart.SelectedTaskColor, My.Settings.ImageDefaultBorderWidthInches * sPixelsXPerInch)
            Else
                mImageSelectedPen.Color = mProject.PropertiesChart.SelectedTaskColor
            End If
            If mHandleBrush Is Nothing Then
                mHandleBrush = New SolidBrush(Color.Black)
            Else
                mHandleBrush.Color = Color.Black
            End If
        Catch _err As Exception
            Debug.Print("Error cPropertiesTextBox.UpdateDisplayPensAndBrushes - {0}", _err.Message)
        End Try
    End Sub

    ''' <summary>
    ''' mBorderLineStyle must already exist. The font is cloned so the image does not share the
    ''' settings' Font object.
    ''' </summary>
    Public Sub SetImageDefaults()
        With My.Settings
            mDisplayBorderLine = .ImageDefaultDisplayBorderLine
            mBorderLineStyle.UpdatePen(.ImageDefaultBorderColor, .ImageDefaultBorderWidthInches, .ImageDefaultBorderLineStyle)
            mHiddenFont = CType(My.Settings.ImageDefaultHiddenFont.Clone, Font)
            mHiddenColor = .ImageDefaultHiddenColor
            mImageSize = .ImageDefaultSize
            mImageSizeMode = .ImageDefaultSizeMode
            UpdatePensAndBrushes()
        End With
    End Sub
    Public Overloads Property DisplayBorderLine() As Boolean
        Get

            Return mDisplayBorderLine
        End Get
        Set(ByVal Value As Boolean)
            mDisplayBorderLine = Value
        End Set
    End Property
    Public Overloads Property ImageBorderLineStyle() As cLineStyle
        'line for the rectangle border
        Get
            Return mBorderLineStyle
        End Get
        Set(ByVal Value As cLineStyle)
            mBorderLineStyle = Value
        End Set
    End Property
    Public Overloads Property HiddenColor() As Color
        Get

            Return mHiddenColor
        End Get
        Set(ByVal Value As Color)
            mHiddenColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies the border display flag, hidden color, and clones of the border style and
    ''' hidden font, then refreshes the pens.
    ''' </summary>
    Public Sub SetPropertiesToDefault(ByVal pImageDefault As cImage)
        'Set property values equal to those of pImageDefault. Do not change any fields used to identify the image
        With pImageDefault
            mDisplayBorderLine = .mDisplayBorderLine
            mBorderLineStyle = .mBorderLineStyle.Clone
            mHiddenColor = .mHiddenColor
            mHiddenFont = CType(.mHiddenFont.Clone, Font)
            UpdatePensAndBrushes()
        End With
    End Sub
    ''' <summary>
    ''' Only the GUID is copied.
    ''' </summary>
    Public Sub SetPropertiesEqual(ByVal pImageNew As cImage)
        'Set property values equal to those of pImageNew. Do not change any fields used to identify the image
        With pImageNew
            mGUID = .mGUID
        End With
    End Sub
    Public Overloads Property HiddenFont() As Font
        Get

            Return mHiddenFont
        End Get
        Set(ByVal Value As Font)
            mHiddenFont = Value
        End Set
    End Property
    ''' <summary>
    ''' The field order here is the record layout, framed by start byte 66 and end value 1065. mID
    ''' is written as 8 bytes and the GUID as 16 bytes. mImagePictureBox, mStartDay, mStartRow and
    ''' mBorderLineStyle must be set. If one is Nothing, the fields already written stay in the
    ''' stream and False is returned.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        'write image to to binary file
        'data only, collections, Calendar Days handled in parent object
        With pBF
            Try
                .Write(CByte(eRecordType.recImage)) 'start marker
                .Write(mID)
                .Write(mGUID.ToByteArray)
                SaveString(pBF, mImageFile)

                .Write(mImageLocation.X)
                .Write(mImageLocation.Y)
                .Write(mImageSize.Width)
                .Write(mImageSize.Height)
                ' Writes the picture box's SizeMode, not mImageSizeMode.
                .Write(CInt(mImagePictureBox.SizeMode))
                ' ToBinary keeps the DateTimeKind; Date.FromBinary reverses it.
                .Write(mStartDay.DayDate.ToBinary)
                ' Writes the current row object's ID, not mStartRowID.
                .Write(mStartRow.ID)
                .Write(mHiddenColor.ToArgb)
                SaveFont(pBF, mHiddenFont)
                .Write(mXChartOffsetInitial)
                .Write(mYChartOffsetInitial)
                .Write(mDayWidthPixelsInitial)
                .Write(mRowHeightPixelsInitial)
                .Write(mImageWidthInches)
                .Write(mImageHeightInches)
                .Write(mImageDeltaXLoc)
                .Write(mImageDeltaYLoc)
                .Write(mDisplayBorderLine)
                .Write(CInt(mBorderStyle))
                SaveLineStyle(pBF, mBorderLineStyle)
                .Write(mHide)
                .Write(CInt(eEndRecordType.recImage))
            Catch _err As Exception
                MsgBox("Error Saving Image:" & vbCrLf & _err.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End With
        Return True
    End Function
    ''' <summary>
    ''' Reads one record written by Save, in the same order. The start day and row are kept as
    ''' mStartDate and mStartRowID, and the picture box is made, until ResetCollectionsAfterLoad.
    ''' The saved size mode goes to mImageSizeMode, which ResetCollectionsAfterLoad applies to the
    ''' new picture box. The 1065 end value is read for files from build 126 on.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean
        Dim lByte As Byte
        With pBF
            Try
                mProject = pProject
                lByte = .ReadByte
                If lByte <> eRecordType.recImage Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Image - Invalid Record")
                    Return False
                End If
                mID = .ReadInt64
                mGUID = New Guid(.ReadBytes(16))
                mImageFile = LoadString(pBF)

                mImageLocation.X = .ReadInt32
                mImageLocation.Y = .ReadInt32
                mImageSize.Width = .ReadInt32
                mImageSize.Height = .ReadInt32
                mImageSizeMode = CType(.ReadInt32, PictureBoxSizeMode)
                mStartDate = LoadDate(pBF)
                mStartRowID = .ReadInt64
                mHiddenColor = LoadColor(pBF)
                mHiddenFont = LoadFont(pProject, pBF)
                mXChartOffsetInitial = .ReadSingle
                mYChartOffsetInitial = .ReadSingle
                mDayWidthPixelsInitial = .ReadSingle
                mRowHeightPixelsInitial = .ReadSingle
                mImageWidthInches = .ReadSingle
                mImageHeightInches = .ReadSingle
                mImageDeltaXLoc = .ReadInt32
                mImageDeltaYLoc = .ReadInt32
                mDisplayBorderLine = .ReadBoolean
                mBorderStyle = CType(.ReadInt32, BorderStyle)
                mBorderLineStyle = LoadLineStyle(pProject, pBF)
                mHide = .ReadBoolean
                If pProject.sLoadFileVersion.Build >= 126 Then
                    If .ReadInt32 <> eEndRecordType.recImage Then
                        MsgBox("Error Reading Image Record")
                        Return False
                    End If
                End If
            Catch _err As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cImage - " & _err.Message)
                Return False
            End Try
        End With
        Return True
    End Function
    ''' <summary>
    ''' Set-up of a new image placed at a day and row: the dates and IDs that Save and the load
    ''' reset use, the picture box and border style that the constructor leaves empty, the image
    ''' defaults from My.Settings, its size in inches for the current screen, and the zoom state it
    ''' was made at.
    ''' </summary>
    Private Sub InitializeImage()
        If mStartDay IsNot Nothing Then mStartDate = mStartDay.DayDate
        If mStartRow IsNot Nothing Then mStartRowID = mStartRow.ID
        mImagePictureBox = New PictureBox
        mBorderLineStyle = New cLineStyle(My.Settings.ImageDefaultBorderColor, My.Settings.ImageDefaultBorderWidthInches, _
                                          My.Settings.ImageDefaultBorderLineStyle, sPixelsXPerInch)
        SetImageDefaults()
        mImagePictureBox.SizeMode = mImageSizeMode
        If sPixelsXPerInch > 0 Then mImageWidthInches = mImageSize.Width / sPixelsXPerInch
        If sPixelsYPerInch > 0 Then mImageHeightInches = mImageSize.Height / sPixelsYPerInch
        mImageDeltaXLoc = 0
        mImageDeltaYLoc = 0
        If mProject IsNot Nothing Then
            mChart = mProject.ProjChart
            mXChartOffsetInitial = mProject.mChartStartXOffset
            mYChartOffsetInitial = mProject.mChartStartYOffset
            mDayWidthPixelsInitial = mProject.mDayWidthPixels
            mRowHeightPixelsInitial = mProject.mRowHeightPixels
        End If
        mSelected = False
        mHide = False
    End Sub

    ''' <summary>
    ''' Draws the image at its start day and row plus the stored offsets, sized from its inch size
    ''' for the current resolution, and laid into that box by its size mode. A missing picture file
    ''' shows a box in the hidden colour with the file name. The border is drawn when
    ''' DisplayBorderLine is set; a selected image gets the selection frame and its move and expand
    ''' handles. A hidden image shows only its hidden square, and pHideImages skips the image.
    ''' pYPageOffset moves the image down by a print page offset.
    ''' </summary>
    Public Sub Draw(ByVal pG As Graphics, ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer, _
                    ByVal pChartBoundsPixels As Rectangle, ByVal pChartStartDayXStartPixels As Integer, _
                    ByVal pYoffset As Integer, ByVal pHideImages As Boolean, ByVal pYPageOffset As Integer)
        Dim lX As Integer
        Dim lY As Integer
        Dim lWidth As Integer
        Dim lHeight As Integer
        Dim lHandle As Single = CSng(0.06 * sPixelsXPerInch)

        mDrawn = False
        If pHideImages Then Return
        If mStartDay Is Nothing Or mStartRow Is Nothing Then Return
        If mImageSelectedPen Is Nothing Or mHandleBrush Is Nothing Or mHiddenBrush Is Nothing Then UpdatePensAndBrushes()

        If mHide Then
            pG.FillRectangle(mHiddenBrush, mHiddenRect)
            mDrawn = True
            Return
        End If

        If MainModule.sPrinting Then
            lX = mStartDay.XCenterPixels - pChartStartDayXStartPixels + mImageDeltaXLoc
            lY = mStartRow.PrintRowCenter + pYoffset + pYPageOffset + mImageDeltaYLoc
        Else
            lX = mStartDay.XCenterDisplayPixels(pChartStartXOffset) + mImageDeltaXLoc
            lY = mStartRow.DisplayRowCenter + pYoffset + pYPageOffset + mImageDeltaYLoc
        End If
        If mImageWidthInches > 0 And mImageHeightInches > 0 Then
            lWidth = CInt(mImageWidthInches * sPixelsXPerInch)
            lHeight = CInt(mImageHeightInches * sPixelsYPerInch)
        Else
            lWidth = mImageSize.Width
            lHeight = mImageSize.Height
        End If
        mImageRect = New Rectangle(lX, lY, lWidth, lHeight)
        mImageRectDrawn = mImageRect
        mHiddenRect = New Rectangle(lX, lY, CInt(lHandle), CInt(lHandle))
        If mImageRect.Right < 0 Or mImageRect.Left > pChartZoomWidth Then Return

        Dim lImage As Image = Nothing
        If mImagePictureBox IsNot Nothing Then lImage = mImagePictureBox.Image
        If lImage Is Nothing Or mImageNotFound Then
            pG.FillRectangle(mHiddenBrush, mImageRect)
            If mHiddenFont IsNot Nothing Then
                pG.DrawString("Image Not Found:" & vbCrLf & mImageFile, mHiddenFont, Brushes.Black, New RectangleF(mImageRect.X, mImageRect.Y, mImageRect.Width, mImageRect.Height))
            End If
        Else
            Select Case mImageSizeMode
                Case PictureBoxSizeMode.StretchImage
                    pG.DrawImage(lImage, mImageRect)
                Case PictureBoxSizeMode.Zoom
                    ' The whole image fits the box with its proportions kept, centred.
                    Dim lScale As Single = Math.Min(CSng(lWidth / lImage.Width), CSng(lHeight / lImage.Height))
                    Dim lZoomWidth As Integer = CInt(lImage.Width * lScale)
                    Dim lZoomHeight As Integer = CInt(lImage.Height * lScale)
                    pG.DrawImage(lImage, lX + (lWidth - lZoomWidth) \ 2, lY + (lHeight - lZoomHeight) \ 2, lZoomWidth, lZoomHeight)
                Case PictureBoxSizeMode.CenterImage
                    Dim lState As Drawing2D.GraphicsState = pG.Save()
                    pG.SetClip(mImageRect, Drawing2D.CombineMode.Intersect)
                    pG.DrawImage(lImage, lX + (lWidth - lImage.Width) \ 2, lY + (lHeight - lImage.Height) \ 2, lImage.Width, lImage.Height)
                    pG.Restore(lState)
                Case PictureBoxSizeMode.AutoSize
                    ' The box takes the picture's own size.
                    mImageRect = New Rectangle(lX, lY, lImage.Width, lImage.Height)
                    mImageRectDrawn = mImageRect
                    pG.DrawImage(lImage, mImageRect)
                Case Else
                    Dim lState As Drawing2D.GraphicsState = pG.Save()
                    pG.SetClip(mImageRect, Drawing2D.CombineMode.Intersect)
                    pG.DrawImage(lImage, lX, lY, lImage.Width, lImage.Height)
                    pG.Restore(lState)
            End Select
        End If

        If mDisplayBorderLine And mBorderLineStyle IsNot Nothing Then pG.DrawRectangle(BorderLinePen, mImageRect)

        If mSelected And Not MainModule.sPrinting Then
            ' Move handle in the lower left corner, expand handle in the lower right corner.
            pG.DrawRectangle(mImageSelectedPen, mImageRect)
            mMoveRect = New RectangleF(mImageRect.Left, mImageRect.Bottom - lHandle, lHandle, lHandle)
            mExpandRect = New RectangleF(mImageRect.Right - lHandle, mImageRect.Bottom - lHandle, lHandle, lHandle)
            pG.FillRectangle(mHandleBrush, mMoveRect)
            pG.FillRectangle(mHandleBrush, mExpandRect)
        End If
        mDrawn = True
    End Sub
    ''' <summary>
    ''' Like MoveToMouse, this bypasses the StartDay and StartRow setters and leaves mMoveToDay and
    ''' mMoveToRow set. Worked example: with mImageRect.Y = 140, a row center of 120 and a chart Y
    ''' offset of 10, the Y delta is 10.
    ''' </summary>
    Public Sub MoveCompleteSetOffsetFromDayRow(ByVal pChartStartXOffset As Integer, ByVal pChartStartYOffset As Integer)
        'set the offset between the day/row for the image and its startDay/Row
        'used after changing sizes or moving an image
        'this does not include any adjustment for image offset
        If Not mMoveToRow Is Nothing Then
            mStartRow = mMoveToRow
            mImageDeltaYLoc = mImageRect.Y - mStartRow.DisplayRowCenter - pChartStartYOffset
        End If
        If Not mMoveToDay Is Nothing Then
            mStartDay = mMoveToDay
            mImageDeltaXLoc = mImageRect.X - mStartDay.XCenterDisplayPixels(pChartStartXOffset)
        End If
    End Sub
    ''' <summary>
    ''' Always creates new objects. The selected pen here is Wheat at width 2 pixels, not the width
    ''' from settings used by UpdateDisplayPensAndBrushes.
    ''' </summary>
    Public Sub ResetPensAndBrushes()
        Try
            'create new pens and brushes using current default imageounds
            mHiddenBrush = New SolidBrush(mHiddenColor)
            mImageSelectedPen = New Pen(Color.Wheat, 2)
            mHandleBrush = New SolidBrush(Color.Black)
            With My.Settings
                mBorderLineStyle.UpdatePen(.ImageDefaultBorderColor, .ImageDefaultBorderWidthInches, .ImageDefaultBorderLineStyle)
            End With
        Catch _err As Exception
            Debug.Print("Error cPropertiesTextBox.ResetDisplayPensAndBrushes - {0}", _err.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works through Contains, so mSelected and the handle flags change as a side effect.
    ''' </summary>
    Public Function IsOver(ByVal pLoc As Point) As Boolean
        'returns true if the image contains the Point x, y
        'Does not change any properties of this image
        If Contains(pLoc) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' A hidden image always gives the default cursor and leaves the selection flags untouched.
    ''' Otherwise the move handle gives SizeAll and the image body gives IBeam.
    ''' </summary>
    Public Function Over(ByVal pLoc As Point) As Cursor
        'returns the cursor type to use if the mouse is positioned at x,y
        'Does not select or deselect this image
        If mHide Then
            Return Cursors.Default
        End If
        Dim lWasSelected As Boolean = mSelected
        Dim lContains As Boolean = Contains(pLoc)
        mSelected = lWasSelected
        If lContains Then
            If mMoveHandleSelected Then
                Return Cursors.SizeAll
            ElseIf mExpandHandleSelected Then
                Return Cursors.SizeNWSE
            Else
                Return Cursors.IBeam
            End If
        Else
            Return Cursors.Default
        End If
    End Function

    ''' <summary>
    ''' The same hit test as Over, returned as a Boolean. Only a handle hit counts.
    ''' </summary>
    Public Function IsOverHandle(ByVal pLoc As Point) As Boolean
        'returns true if the image contains the Point x, y
        'Does not change any properties of this image
        If mHide Then
            Return False
        End If
        If Contains(pLoc) Then
            If mMoveHandleSelected Then
                Return True
            ElseIf mExpandHandleSelected Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Public Function OverHandle(ByVal pLoc As Point) As Cursor
        'returns true if the image contains the Point x, y
        'Does not change any properties of this image
        If mHide Then
            Return Cursors.Default
        End If
        If Contains(pLoc) Then
            If mMoveHandleSelected Then
                Return curMoveText
            ElseIf mExpandHandleSelected Then
                Return Cursors.SizeNWSE
            Else
                Return Cursors.Default
            End If
        Else
            Return Cursors.Default
        End If
    End Function
    ''' <summary>
    ''' Tests only mHiddenRect. It applies when either the image or the chart has hidden it.
    ''' </summary>
    Public Function OverHidden(ByVal ploc As Point, ByVal pHidden As Boolean) As Boolean
        'if the chart is currently hiding this image, does not test mImageRect
        If mHide Or pHidden Then
            If mHiddenRect.Contains(ploc) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    Public Property IsSelected() As Boolean
        'if true, draw image as selected
        Get
            Return mSelected
        End Get
        Set(ByVal Value As Boolean)
            mSelected = Value
        End Set
    End Property

    Public Property Hide() As Boolean
        'true to hide image (would like to only hide images that are shorter than the row)
        Get
            Return mHide
        End Get
        Set(ByVal Value As Boolean)
            mHide = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the default property, and reading it selects or deselects the image through
    ''' Contains.
    ''' </summary>
    Default Public ReadOnly Property Selected(ByVal pLoc As Point) As Boolean
        'setting selected to true selects the with pLoc and deselects all others
        'a false value for Selected has no effect
        Get
            'returns true if the image contains the Point x, y
            'selects this image
            If Contains(pLoc) Then
                mSelected = True
            Else
                mSelected = False
            End If
            Return mSelected
        End Get
    End Property
    Public Overloads Property BorderLineColor() As Color
        Get

            Return mBorderLineColor
        End Get
        Set(ByVal Value As Color)
            mBorderLineColor = Value
        End Set
    End Property

End Class
