' Holds the formatting pieces of a rich text display and draws one line of formatted text blocks
' with GDI+. cRichTextColor keeps red, green and blue components in step with a derived Color.
' cRichTextFormat rebuilds its Font whenever the name, size or style changes. cRichTextLine queues
' blocks through AddBlock and tracks the metrics of its tallest font. Draw then uses those metrics
' to put every block on one shared baseline. Draw must run before LineHeightPixels or Size report
' a nonzero height, because only the draw routines store the line height.
#Region " cRichTextColor "

''' <summary>
''' A colour value whose components are kept separately so they can be edited one at a time, with
''' rtfColor rebuilt after each change.
''' </summary>
<Serializable()> _
Public Class cRichTextColor

#Region " Member Vars "

    ''' <summary>
    ''' Set by callers through ID. Clones always start at 0 and remember the source's ID in
    ''' mClonedFromId.
    ''' </summary>
    Private mID As Long
    Private mClonedFromId As Long

    ''' <summary>
    ''' Derived from the three components below by every constructor and component setter, so it
    ''' never has to be computed on read.
    ''' </summary>
    Private mRtfColor As Color
    Private mRed As Integer = 0
    Private mGreen As Integer = 0
    Private mBlue As Integer = 0

#End Region

#Region " Constructors "

    ''' <summary>
    ''' With all components at 0 the default colour is opaque black.
    ''' </summary>
    Public Sub New()
        mRtfColor = Color.FromArgb(mRed, mGreen, mBlue)
    End Sub

    ''' <summary>
    ''' Color.FromArgb runs before the fields are assigned, so a component outside 0 to 255 throws
    ''' here and no object is produced.
    ''' </summary>
    Public Sub New(ByVal pRed As Integer, ByVal pGreen As Integer, ByVal pBlue As Integer)
        mRtfColor = Color.FromArgb(pRed, pGreen, pBlue)
        mRed = pRed
        mGreen = pGreen
        mBlue = pBlue
    End Sub

    ''' <summary>
    ''' Copies every component and the derived Color, but resets the ID to 0 and keeps the source ID
    ''' as the clone's origin.
    ''' </summary>
    Public Function Clone() As cRichTextColor
        Dim lClone As New cRichTextColor
        With lClone
            .mID = 0
            .mClonedFromId = mID

            .mRtfColor = mRtfColor
            .mRed = mRed
            .mGreen = mGreen
            .mBlue = mBlue

        End With

        Return lClone

    End Function

#End Region

#Region " Properties "

    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal value As Long)
            mID = value
        End Set
    End Property

    ''' <summary>
    ''' Each component setter stores its value and then rebuilds the Color from all three
    ''' components. A value outside 0 to 255 makes Color.FromArgb throw.
    ''' </summary>
    Public Property Red() As Integer
        Get
            Return mRed
        End Get
        Set(ByVal value As Integer)
            mRed = value
            mRtfColor = Color.FromArgb(mRed, mGreen, mBlue)
        End Set
    End Property

    Public Property Green() As Integer
        Get
            Return mGreen
        End Get
        Set(ByVal value As Integer)
            mGreen = value
            mRtfColor = Color.FromArgb(mRed, mGreen, mBlue)
        End Set
    End Property

    Public Property Blue() As Integer
        Get
            Return mBlue
        End Get
        Set(ByVal value As Integer)
            mBlue = value
            mRtfColor = Color.FromArgb(mRed, mGreen, mBlue)
        End Set
    End Property

    Public ReadOnly Property rtfColor() As Color
        Get
            Return mRtfColor
        End Get
    End Property

#End Region

End Class

#End Region

#Region " cRichTextFormat "

''' <summary>
''' A font description (name, point size, style) that keeps a ready-built GDI+ Font in TextFont for
''' drawing.
''' </summary>
<Serializable()> _
Public Class cRichTextFormat

#Region " Member Vars "

    ''' <summary>
    ''' These defaults give a regular 8.5 point font unless a constructor or setter replaces them.
    ''' </summary>
    Private mName As String = "Microsoft Sans Serif"
    Private mID As Long = 0

    Private mFontSizePoints As Single = 8.5
    Private mTextFontStyle As FontStyle = FontStyle.Regular

    ''' <summary>
    ''' Nothing if font creation failed in a constructor, because every creation error is only
    ''' printed and then swallowed.
    ''' </summary>
    Private mTextFont As Font


#End Region

#Region " Clone Method "

    ''' <summary>
    ''' Builds the copy through the full constructor, so the copy gets its own Font object and,
    ''' unlike the other clones here, keeps the same ID.
    ''' </summary>
    Public Function Clone() As cRichTextFormat

        Dim lNewFont As New cRichTextFormat(mID, mName, mFontSizePoints, mTextFontStyle)

        Return lNewFont

    End Function

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Every constructor overload ends by creating the Font from the current name, size and style.
    ''' An overload that omits a value keeps that value's default.
    ''' </summary>
    Public Sub New()
        Try
            mTextFont = New Font(mName, mFontSizePoints, mTextFontStyle)
        Catch lEx As Exception
            Debug.Print("cRichTextFont:New1 Error ->{0}", lEx.Message)
        End Try
    End Sub

    Public Sub New(ByVal pID As Long)
        mID = pID
        Try
            mTextFont = New Font(mName, mFontSizePoints, mTextFontStyle)
        Catch lEx As Exception
            Debug.Print("cRichTextFont:New2 Error ->{0}", lEx.Message)
        End Try
    End Sub

    Public Sub New(ByVal pID As Long, ByVal pName As String)
        mID = pID
        mName = pName
        Try
            mTextFont = New Font(mName, mFontSizePoints, mTextFontStyle)
        Catch lEx As Exception
            Debug.Print("cRichTextFont:New3 Error ->{0}", lEx.Message)
        End Try
    End Sub

    Public Sub New(ByVal pID As Long, ByVal pName As String, _
                   ByVal pSizePoints As Single)
        mID = pID
        mName = pName
        ' A size of zero or below is ignored, so new cRichTextFormat(1, "Arial", 0) still gets 8.5
        ' points.
        If pSizePoints > 0 Then mFontSizePoints = pSizePoints
        Try
            mTextFont = New Font(mName, mFontSizePoints, mTextFontStyle)
        Catch lEx As Exception
            Debug.Print("cRichTextFont:New4 Error ->{0}", lEx.Message)
        End Try
    End Sub

    Public Sub New(ByVal pID As Long, ByVal pName As String, _
               ByVal pSizePoints As Single, ByVal pFontStyle As FontStyle)
        mID = pID
        mName = pName
        If pSizePoints > 0 Then mFontSizePoints = pSizePoints
        mTextFontStyle = pFontStyle
        Try
            mTextFont = New Font(mName, mFontSizePoints, mTextFontStyle)
        Catch lEx As Exception
            Debug.Print("cRichTextFont:New5 Error ->{0}", lEx.Message)
        End Try
    End Sub

#End Region

#Region " Properties "

    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal value As Long)
            mID = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            ' The name is stored even if the Font cannot be built, so Name and TextFont can
            ' disagree after a failure.
            mName = value
            Try
                mTextFont = New Font(mName, mFontSizePoints, mTextFontStyle)
            Catch lEx As Exception
                Debug.Print("cRichTextFont:Name Error ->{0}", lEx.Message)
            End Try
        End Set
    End Property

    Public Property TextFontStyle() As FontStyle
        Get
            Return mTextFontStyle
        End Get
        Set(ByVal value As FontStyle)
            mTextFontStyle = value
            Try
                ' This starts from the existing Font rather than from name and size, so it throws
                ' if no Font was ever created. The exception is caught and printed.
                mTextFont = New Font(mTextFont, mTextFontStyle)
            Catch lEx As Exception
                Debug.Print("cRichTextFont:TextFontStyle Error ->{0}", lEx.Message)
            End Try
        End Set
    End Property

    Public ReadOnly Property TextFont() As Font
        Get
            Return mTextFont
        End Get
    End Property

    Public Property FontSizePoints() As Single
        Get
            Return mFontSizePoints
        End Get
        Set(ByVal value As Single)
            ' Sizes of zero or below are silently ignored and leave both the size and the Font
            ' unchanged.
            If value > 0 Then
                mFontSizePoints = value
                Try
                    mTextFont = New Font(mName, mFontSizePoints, mTextFontStyle)
                Catch lEx As Exception
                    Debug.Print("cRichTextFont:FontSizePoints Error ->{0}", lEx.Message)
                End Try
            End If
        End Set
    End Property

#End Region

End Class

#End Region

#Region " cRichTextLine "

''' <summary>
''' One visual line of text blocks. Blocks are queued in the order added and drawn left to right, or
''' right to left for right-aligned lines, aligned to the ascent of the tallest font on the line.
''' </summary>
<Serializable()> _
Public Class cRichTextLine

#Region " Member Vars "

    Private mID As Long
    ''' <summary>
    ''' Clones start with ID 0 and record the source line's ID here.
    ''' </summary>
    Private mClonedFromID As Long = 0L
    ''' <summary>
    ''' A non-generic Queue holding rtfBlock objects. The draw routines work on copies of it, so
    ''' drawing never empties it.
    ''' </summary>
    Private mRtfBlocks As Queue
    Private mLineHeightPixels As Single ' Can only be calculated when we a Draw Operation is executed
    Private mLineWidthPixels As Single
    Private mLargestFont As Font 'The largest font on this line
    ''' <summary>
    ''' The design-unit metrics and the ratios derived from them are recomputed whenever
    ''' mLargestFont changes. The ratios are later multiplied by the point size and DPI to get
    ''' pixels.
    ''' </summary>
    Private mLargestFontFamilyAscentDesignUnits As Single
    Private mLargestFontFamilyEMHeightDesignUnits As Single
    Private mLargestFontFamilyLineSpacingDesignUnits As Single
    Private mLargestFontFamilyAscentScaleFactor As Single
    Private mLargestFontLineSpacingScaleFactor As Single
    Private mLargestFontAscentScaleFactor As Single
    ''' <summary>
    ''' Overwritten by every AddBlock, so it reflects the justification of the most recently added
    ''' block.
    ''' </summary>
    Private mLineAlignment As HorizontalAlignment

#End Region

#Region " Clone Method "

    Public Function Clone() As cRichTextLine

        Dim lNewLine As New cRichTextLine
        With lNewLine
            .mID = 0
            .mClonedFromID = mID
            ' Queue.Clone is a shallow copy, so the clone has its own queue but shares the same
            ' block objects.
            .mRtfBlocks = DirectCast(mRtfBlocks.Clone, Queue)
            .mLineHeightPixels = mLineHeightPixels
            .mLineWidthPixels = mLineWidthPixels
            ' The largest font is cloned only when present. A line with no blocks clones with
            ' Nothing here.
            If mLargestFont IsNot Nothing Then .mLargestFont = DirectCast(mLargestFont.Clone, Font)
            .mLargestFontFamilyAscentDesignUnits = mLargestFontFamilyAscentDesignUnits
            .mLargestFontFamilyEMHeightDesignUnits = mLargestFontFamilyEMHeightDesignUnits
            .mLargestFontFamilyLineSpacingDesignUnits = mLargestFontFamilyLineSpacingDesignUnits
            .mLargestFontFamilyAscentScaleFactor = mLargestFontFamilyAscentScaleFactor
            .mLargestFontLineSpacingScaleFactor = mLargestFontLineSpacingScaleFactor
            .mLargestFontAscentScaleFactor = mLargestFontAscentScaleFactor
            .mLineAlignment = mLineAlignment

        End With

        Return lNewLine

    End Function

#End Region

#Region " Constructors / Destructor "

    Public Sub New()
        mRtfBlocks = New Queue
    End Sub

#End Region

#Region " Properties "

    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal value As Long)
            mID = value
        End Set
    End Property

    ''' <summary>
    ''' Replacing the queue does not recompute mLargestFont or renumber block IDs.
    ''' </summary>
    Public Property RtfBlocks() As Queue
        Get
            Return mRtfBlocks
        End Get
        Set(ByVal value As Queue)
            mRtfBlocks = value
        End Set
    End Property

#End Region

#Region " Add word to Line "

    ''' <summary>
    ''' Numbers the block, queues it and updates the tallest-font metrics. Any error is printed and
    ''' swallowed, and the block stays queued because Enqueue runs first.
    ''' </summary>
    Public Sub AddBlock(ByVal pBlock As DalreliaRTF.rtfBlock)

        Try
            ' IDs are 1-based positions in insertion order. DrawMultiBlocks relies on ID 1 being
            ' the first block and the last ID being the block count.
            pBlock.ID = mRtfBlocks.Count + 1
            mRtfBlocks.Enqueue(pBlock)

            ' Calculate the above Line Font and Line Height to which tab up and down the line will align
            mLineAlignment = pBlock.ParaProp.Justification
            ' If the first block's font is Nothing, the metric calls throw and mLargestFont stays
            ' Nothing, so the next block added is treated as the first one.
            If mLargestFont Is Nothing Then
                ' This must be the first Word in the Line, so we asume it has the highest font string
                mLargestFont = pBlock.Format.TextFont
                mLargestFontFamilyAscentDesignUnits = mLargestFont.FontFamily.GetCellAscent(mLargestFont.Style)
                mLargestFontFamilyLineSpacingDesignUnits = mLargestFont.FontFamily.GetLineSpacing(mLargestFont.Style)
                mLargestFontFamilyEMHeightDesignUnits = mLargestFont.FontFamily.GetEmHeight(mLargestFont.Style)
                ' For example, a line spacing of 2304 design units over an em height of 2048 gives
                ' a ratio of 1.125.
                mLargestFontLineSpacingScaleFactor = mLargestFontFamilyLineSpacingDesignUnits / mLargestFontFamilyEMHeightDesignUnits
                mLargestFontAscentScaleFactor = mLargestFontFamilyAscentDesignUnits / mLargestFontFamilyEMHeightDesignUnits

                ' Calculate Line Height only if NOT first Line 
                ' as we don't believe this is relevant
            Else
                ' Comparison uses Font.Height. On a tie the earlier block's font is kept.
                If pBlock.Format.TextFont.Height > mLargestFont.Height Then
                    mLargestFont = pBlock.Format.TextFont
                    mLargestFontFamilyAscentDesignUnits = mLargestFont.FontFamily.GetCellAscent(mLargestFont.Style)
                    mLargestFontFamilyLineSpacingDesignUnits = mLargestFont.FontFamily.GetLineSpacing(mLargestFont.Style)
                    mLargestFontFamilyEMHeightDesignUnits = mLargestFont.FontFamily.GetEmHeight(mLargestFont.Style)
                    mLargestFontLineSpacingScaleFactor = mLargestFontFamilyLineSpacingDesignUnits / mLargestFontFamilyEMHeightDesignUnits
                    mLargestFontAscentScaleFactor = mLargestFontFamilyAscentDesignUnits / mLargestFontFamilyEMHeightDesignUnits
                End If
            End If

        Catch lEx As Exception
            Debug.Print("cRichTextLine:AddBlock Error -> {0}", lEx.Message)
        End Try

    End Sub

#End Region

#Region " Draw Rtf Words on specific position "

    ''' <summary>
    ''' Default property that takes the Graphics only for symmetry with Draw. It returns the height
    ''' stored by the last draw, or 0 when the line has no font.
    ''' </summary>
    Default ReadOnly Property LineHeightPixels(ByVal pG As System.Drawing.Graphics) As Single
        Get
            ' if no Words are in this Line, the LineHeight will be zero!
            If mLargestFont Is Nothing Then
                mLineHeightPixels = 0
                Return 0
            Else
                Return mLineHeightPixels
            End If

        End Get
    End Property

    ''' <summary>
    ''' The room the line takes when lines are stacked: its height from the last Draw.
    ''' </summary>
    ReadOnly Property Size(ByVal pG As System.Drawing.Graphics) As Single
        Get
            Return LineHeightPixels(pG)
        End Get
    End Property

    ''' <summary>
    ''' Draws the line at pX, pY inside pRect. pPrevLine supplies a font when this line has none of
    ''' its own.
    ''' </summary>
    Sub Draw(ByVal pG As System.Drawing.Graphics, _
         ByVal pX As Single, _
         ByVal pY As Single, _
         ByVal pRect As Rectangle, _
         ByVal pPrevLine As cRichTextLine)
        ' A line with no usable font borrows the previous line's largest font. That font then
        ' stays on this line permanently, so an empty line still takes up the previous line's
        ' height. With no previous line, or a previous line without a font, nothing is drawn.
        If mLargestFont Is Nothing Then
            If pPrevLine IsNot Nothing Then
                ' We have to compute the Line Height for this Line AND the Line Ascent
                ' NOTE : We could not do it in the AddBlock function as .Format is hidden
                mLargestFont = pPrevLine.mLargestFont
                If mLargestFont Is Nothing Then Exit Sub
                mLargestFontFamilyAscentDesignUnits = mLargestFont.FontFamily.GetCellAscent(mLargestFont.Style)
                mLargestFontFamilyLineSpacingDesignUnits = mLargestFont.FontFamily.GetLineSpacing(mLargestFont.Style)
                mLargestFontFamilyEMHeightDesignUnits = mLargestFont.FontFamily.GetEmHeight(mLargestFont.Style)
                mLargestFontLineSpacingScaleFactor = mLargestFontFamilyLineSpacingDesignUnits / mLargestFontFamilyEMHeightDesignUnits
                mLargestFontAscentScaleFactor = mLargestFontFamilyAscentDesignUnits / mLargestFontFamilyEMHeightDesignUnits
                ' Pixels = points × ratio × DPI / 72. A 12 point font with ratio 1.125 at 96 DPI
                ' gives 12 × 1.125 × 96 / 72 = 18 pixels.
                mLineHeightPixels = ((mLargestFont.SizeInPoints * mLargestFontLineSpacingScaleFactor) * pG.DpiY) / 72.0
            Else
                Exit Sub
            End If
        End If

        ' Any count other than 1 goes to DrawMultiBlocks. With 0 blocks both loop directions run
        ' zero times, so only the height is set.
        If RtfBlocks.Count = 1 Then

            DrawOneBlock(pG, pX, pY, pRect, pPrevLine)
        Else

            DrawMultiBlocks(pG, pX, pY, pRect, pPrevLine)

        End If

    End Sub

    ''' <summary>
    ''' Draws the line's only block. Centre and right alignment use StringAlignment to place the
    ''' text around a single x position.
    ''' </summary>
    Private Sub DrawOneBlock(ByVal pG As System.Drawing.Graphics, _
                                    ByVal pX As Single, _
                                    ByVal pY As Single, _
                                    ByVal pRect As Rectangle, _
                                    ByVal pPrevLine As cRichTextLine)

        Dim lFont As Font
        Dim lCellAscentView As Single ' Ascent above the baseline
        Dim lCellAscentDesignUnits As Single
        Dim lCellEMHeightDesignUnits As Single
        Dim lScaleFactor As Single
        Dim lAscentViewPixels As Single
        Dim lBlockAscentCorrectionFactorPixels As Single
        Dim lQueue As Queue
        Dim lBlockSize As System.Drawing.SizeF
        Dim lRtfBlock As DalreliaRTF.rtfBlock
        Dim lLineWidthCorrectionFactorPixels As Single
        Dim lPosX As Single = 0
        Dim lPosY As Single = 0
        Dim lLineStartPosX As Single = 0
        Dim lSf As New System.Drawing.StringFormat
        ' Dequeues from a copy so the line keeps its block for later redraws.
        lQueue = DirectCast(mRtfBlocks.Clone, Queue)
        lRtfBlock = DirectCast(lQueue.Dequeue, DalreliaRTF.rtfBlock)
        ' The offset of 1 pixel applies to both coordinates.
        lPosX = pX + 1 ' Define as Point not Rectangle
        lPosY = pY + 1 ' Define as Point not Rectangle

        ' This is the distance from the top of the line to the shared baseline, in pixels, for the
        ' largest font.
        lAscentViewPixels = ((mLargestFont.SizeInPoints * mLargestFontAscentScaleFactor) * pG.DpiY) / 72
        ' The stored height is recomputed on every draw, so it follows the DPI of whichever
        ' Graphics drew last.
        mLineHeightPixels = ((mLargestFont.SizeInPoints * mLargestFontLineSpacingScaleFactor) * pG.DpiY) / 72
        lFont = lRtfBlock.Format.TextFont
        If lFont Is Nothing Then
            Debug.Print("cRichTextLine:Draw Error - Invalid Font")
            ' A block without a font is drawn in the line's font, here the previous line's.
            lFont = mLargestFont
        Else
            lCellAscentDesignUnits = lFont.FontFamily.GetCellAscent(lFont.Style)
            lCellEMHeightDesignUnits = lFont.FontFamily.GetEmHeight(lFont.Style)
            ' For example, if the largest font has an ascent of 19.2 pixels (16 pt, ratio 0.9, 96
            ' DPI) and this 8 pt block has 9.6 pixels, the block is drawn 9.6 pixels lower so both
            ' share the baseline.
            lScaleFactor = lCellAscentDesignUnits / lCellEMHeightDesignUnits
            lCellAscentView = (lFont.SizeInPoints * lScaleFactor) * pG.DpiY / 72

            ' Correct the height of the block ascent
            lBlockAscentCorrectionFactorPixels = lAscentViewPixels - lCellAscentView
        End If

        ' The block's measured size is adjusted in each branch below. In this method only the x
        ' position and y offset reach DrawString.
        lBlockSize = lRtfBlock.BlockSize(pG)

        ' Correct the actual length of the Block String as it is larger
        ' than the size of the string without the formating
        lLineWidthCorrectionFactorPixels = LineWidthCorrectionFactor(pG, lRtfBlock.Text, lFont)

        Dim lTextY As Single = lPosY + lBlockAscentCorrectionFactorPixels
        Select Case lRtfBlock.ParaProp.Justification
            Case DalreliaRTF.eRtfJustification.AlignLeft
                lSf.Alignment = StringAlignment.Near
                lBlockSize.Width = lBlockSize.Width - lLineWidthCorrectionFactorPixels
                ' Ref Screen1.Draw in Form Screen1, This block is too long by half the size of a Character
                ' To center the text, we will lose half a character space on the left
                lPosX = lPosX - (lLineWidthCorrectionFactorPixels / 2)
            ' we will lose half a character space on the left
            Case DalreliaRTF.eRtfJustification.AlignCenter
                lLineStartPosX = lLineStartPosX + lRtfBlock.BlockWidthPixels(pG)
                ' The centre point is measured from pX using the rectangle's width, and
                ' StringAlignment.Center centres the text on it.
                lPosX = pX + (pRect.Width / 2.0F)
                lSf.Alignment = StringAlignment.Center
                lBlockSize.Width = lBlockSize.Width - lLineWidthCorrectionFactorPixels
            Case DalreliaRTF.eRtfJustification.AlignRight
                lSf.Alignment = StringAlignment.Far
                lBlockSize.Width = lBlockSize.Width - (lLineWidthCorrectionFactorPixels / 2)
                ' With StringAlignment.Far, x is the right edge of the text, so the block ends 1
                ' pixel inside pRect.
                lPosX = pRect.Right - 1
            Case Else
                lSf.Alignment = StringAlignment.Near
        End Select

        ' A new brush is made from the block's colour for every draw.
        Dim lBrush As New Drawing.SolidBrush(lRtfBlock.GetColor)
        pG.DrawString(lRtfBlock.Text, lFont, lBrush, lPosX, lTextY, lSf)


    End Sub

    ''' <summary>
    ''' Draws two or more blocks side by side, moving the pen position by each block's width so the
    ''' blocks follow one another on the shared baseline.
    ''' </summary>
    Private Sub DrawMultiBlocks(ByVal pG As System.Drawing.Graphics, _
                                    ByVal pX As Single, _
                                    ByVal pY As Single, _
                                    ByVal pRect As Rectangle, _
                                    ByVal pPrevLine As cRichTextLine)

        Dim lFont As Font
        Dim lCellAscentView As Single ' Ascent above the baseline
        Dim lCellAscentDesignUnits As Single
        Dim lCellEMHeightDesignUnits As Single
        Dim lScaleFactor As Single
        Dim lAscentViewPixels As Single
        Dim lBlockAscentCorrectionFactorPixels As Single
        Dim lQueue As Queue
        Dim lBlockSize As System.Drawing.SizeF
        Dim lLineWidthCorrectionFactorPixels As Single
        Dim lPosX As Single = 0
        Dim lPosY As Single = 0
        Dim lLastPosX As Single = 0
        Dim lBlockIndex As Integer
        Dim lSf As New System.Drawing.StringFormat
        lQueue = DirectCast(mRtfBlocks.Clone, Queue)
        Dim lRtfBlocks() As Object
        Dim lBlock As DalreliaRTF.rtfBlock
        ' ToArray lists the blocks front to back, which is insertion order, so array index + 1
        ' equals the block's ID.
        lRtfBlocks = mRtfBlocks.ToArray()
        lPosX = pX + 1 ' Define as Point not Rectangle
        lPosY = pY + 1 ' Define as Point not Rectangle

        lAscentViewPixels = ((mLargestFont.SizeInPoints * mLargestFontAscentScaleFactor) * pG.DpiY) / 72
        mLineHeightPixels = ((mLargestFont.SizeInPoints * mLargestFontLineSpacingScaleFactor) * pG.DpiY) / 72

        Dim lLoop As Integer
        Dim lEndIndex As Integer
        Dim lStep As Integer
        ' The loop direction comes from the last added block's justification. Right-aligned lines
        ' are laid out from the last block backwards, starting at the right edge.
        If mLineAlignment = HorizontalAlignment.Right Then
            lEndIndex = 0
            lLoop = lQueue.Count - 1
            lStep = -1
        Else
            lLoop = 0
            lEndIndex = lQueue.Count - 1
            lStep = 1
        End If

        ' The ascent correction is computed per block, so mixed font sizes all sit on the largest
        ' font's baseline.
        For lBlockIndex = lLoop To lEndIndex Step lStep
            lBlock = DirectCast(lRtfBlocks(lBlockIndex), DalreliaRTF.rtfBlock)
            lFont = lBlock.Format.TextFont
            If lFont Is Nothing Then
                Debug.Print("cRichTextLine:Draw Error - Invalid Font")
                ' A block without a font is drawn in the line's largest font, on the line's ascent.
                lFont = mLargestFont
                lBlockAscentCorrectionFactorPixels = 0
            Else
                lCellAscentDesignUnits = lFont.FontFamily.GetCellAscent(lFont.Style)
                lCellEMHeightDesignUnits = lFont.FontFamily.GetEmHeight(lFont.Style)
                lScaleFactor = lCellAscentDesignUnits / lCellEMHeightDesignUnits
                lCellAscentView = (lFont.SizeInPoints * lScaleFactor) * pG.DpiY / 72
                ' Correct the height of the block
                lBlockAscentCorrectionFactorPixels = lAscentViewPixels - lCellAscentView
            End If

            lBlockSize = lBlock.BlockSize(pG)

            ' Correct the actual length of the Block String as it is larger
            ' than the size of the string without the formating
            lLineWidthCorrectionFactorPixels = LineWidthCorrectionFactor(pG, lBlock.Text, lFont)

            Dim lTextY As Single = lPosY + lBlockAscentCorrectionFactorPixels
            Select Case lBlock.ParaProp.Justification
                Case DalreliaRTF.eRtfJustification.AlignLeft
                    lSf.Alignment = StringAlignment.Near
                    lBlockSize.Width = lBlockSize.Width - lLineWidthCorrectionFactorPixels
                    ' Ref Screen1.Draw in Form Screen1, This block is too long by half the size of a Character
                    ' To center the text, we will lose half a character space on the left
                    lPosX = lPosX - (lLineWidthCorrectionFactorPixels / 2)
                    ' we will lose half a character space on the left
                Case DalreliaRTF.eRtfJustification.AlignCenter
                    ' The starting x is computed once, when block 1 is reached. Example: if pRect
                    ' is 200 wide and the blocks total 80 pixels, drawing starts at pX + 100 − 40
                    ' = pX + 60.
                    If lBlock.ID = 1 Then
                        For lInnerBlockIndex As Integer = 0 To lQueue.Count - 1
                            Dim lBlock2 As DalreliaRTF.rtfBlock = DirectCast(lRtfBlocks(lInnerBlockIndex), DalreliaRTF.rtfBlock)
                            lLastPosX = lLastPosX + lBlock2.BlockWidthPixels(pG)
                        Next
                        lPosX = pX + (pRect.Width / 2.0F) - (lLastPosX / 2)
                    End If
                    ' Near alignment is used here because the centring is already in the computed
                    ' start x, and each block is then drawn from its left edge.
                    lSf.Alignment = StringAlignment.Near
                    lBlockSize.Width = lBlockSize.Width - (lLineWidthCorrectionFactorPixels / 2)
                Case DalreliaRTF.eRtfJustification.AlignRight
                    lSf.Alignment = StringAlignment.Far
                    lBlockSize.Width = lBlockSize.Width - (lLineWidthCorrectionFactorPixels / 2)
                    ' lLoop + 1 is the highest ID, i.e. the first block visited in the backward
                    ' loop. Only that block resets x to the right edge; earlier blocks continue
                    ' from where it ended.
                    If lBlock.ID = (lLoop + 1) Then
                        lPosX = pRect.Right - 1
                    End If
                Case Else
                    lSf.Alignment = StringAlignment.Near
            End Select

            Dim lBrush As New Drawing.SolidBrush(lBlock.GetColor)
            pG.DrawString(lBlock.Text, lFont, lBrush, lPosX, lTextY, lSf)
            ' Adjust the next Block Start Position by the length of this Block
            If lBlock.ParaProp.Justification = DalreliaRTF.eRtfJustification.AlignRight Then
                ' Far alignment treats x as the right edge, so subtracting the width moves the pen
                ' to where the preceding block must end.
                lPosX -= lBlockSize.Width
            ElseIf lBlock.ParaProp.Justification = DalreliaRTF.eRtfJustification.AlignCenter Then
                lPosX += lBlockSize.Width
            Else
                ' Left-aligned blocks were already shifted left by half the correction, and the
                ' width was reduced by the full correction, so each step advances a little less
                ' than the measured width.
                lPosX = lPosX + lBlockSize.Width - (lLineWidthCorrectionFactorPixels / 2)
            End If
        Next lBlockIndex

    End Sub

    ''' <summary>
    ''' Measures how much padding MeasureString adds around a string. Measuring the text inside
    ''' "&lt;" and "&gt;" and removing the width of "&lt;&gt;" leaves the text's own width, and the
    ''' difference from the plain measurement is the padding.
    ''' </summary>
    Private Function LineWidthCorrectionFactor(ByVal pG As Graphics, _
        ByVal pText As String, _
        ByVal pFont As Font) As Single


        Dim lMaxSizeF As SizeF = pG.MeasureString(pText, pFont)
        Dim lMaxSizeWithBracketsF As SizeF = pG.MeasureString("<" & pText & ">", pFont)
        Dim lMaxSizeBracketsF As SizeF = pG.MeasureString("<>", pFont)

        ' Example: text measured at 50, "<text>" at 62 and "<>" at 16 gives 50 − (62 − 16) = 4
        ' pixels of padding.
        Return lMaxSizeF.Width() - (lMaxSizeWithBracketsF.Width() - lMaxSizeBracketsF.Width())

    End Function

#End Region

End Class


#End Region
