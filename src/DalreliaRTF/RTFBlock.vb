' Defines two serializable value types that hold RTF formatting state: rtfGroup carries character,
' paragraph, section, document, font and colour properties plus destination and internal state,
' and rtfBlock carries the same set together with an ID and a text run. Each Clone copies its
' fields one by one, but takes Format and RtfColor through their own Clone methods instead of
' copying those references. An rtfBlock's text is built one character at a time with AddChar. Its
' size is then measured on a Graphics using Format.TextFont.
Option Compare Binary
Option Explicit On 
Option Strict On


Namespace DalreliaRTF
    <Serializable()> _
    Public Structure rtfGroup
        Public CharProp As rtfCharProp
        Public ParaProp As rtfParaProp
        Public SectionProp As rtfSectProp
        Public DocProp As rtfDocProp
        Public FontProp As rtfFontProp
        Public ColorProp As rtfColorProp
        Public DestinationState As eRtfDestinationState
        Public InternalState As eRtfInternalState
        Public Format As cRichTextFormat
        Public RtfColor As cRichTextColor

        ''' <summary>
        ''' Format and RtfColor are cloned only when set, so a group with either one Nothing yields
        ''' a clone with Nothing there too; the other fields are plain assignments.
        ''' </summary>
        Public Function Clone() As rtfGroup
            Clone = New rtfGroup

            Clone.CharProp = Me.CharProp
            Clone.ColorProp = Me.ColorProp
            Clone.DestinationState = Me.DestinationState
            Clone.DocProp = Me.DocProp
            Clone.FontProp = Me.FontProp
            If Not Me.Format Is Nothing Then
                Clone.Format = Me.Format.Clone()
            End If
            Clone.InternalState = Me.InternalState
            Clone.ParaProp = Me.ParaProp
            If Not Me.RtfColor Is Nothing Then
                Clone.RtfColor = Me.RtfColor.Clone
            End If
            Clone.SectionProp = Me.SectionProp
        End Function
    End Structure 'rtfGroup

    <Serializable()> _
    Public Structure rtfBlock
        Public ID As Long
        Public Text As String
        Public CharProp As rtfCharProp
        Public ParaProp As rtfParaProp
        Public SectionProp As rtfSectProp
        Public DocProp As rtfDocProp
        Public FontProp As rtfFontProp
        Public ColorProp As rtfColorProp
        Public DestinationState As eRtfDestinationState
        Public InternalState As eRtfInternalState
        Public Format As cRichTextFormat
        Public RtfColor As cRichTextColor

        ''' <summary>
        ''' The clone's ID is always the Long default of 0, so callers must give the copy its own
        ''' ID; everything else mirrors this block, with Format and RtfColor cloned when present.
        ''' </summary>
        Public Function Clone() As rtfBlock
            Clone = New rtfBlock

            'Note: If you add new items to this structure, don't forget to update
            'this Clone() method as well.
            Clone.ID = Nothing
            Clone.Text = Me.Text
            Clone.CharProp = Me.CharProp
            Clone.ParaProp = Me.ParaProp
            Clone.SectionProp = Me.SectionProp
            Clone.DocProp = Me.DocProp
            Clone.FontProp = Me.FontProp
            Clone.ColorProp = Me.ColorProp
            Clone.DestinationState = Me.DestinationState
            Clone.InternalState = Me.InternalState
            If Not Me.Format Is Nothing Then
                Clone.Format = Me.Format.Clone()
            End If
            If Not Me.RtfColor Is Nothing Then
                Clone.RtfColor = Me.RtfColor.Clone
            End If
        End Function
        ''' <summary>
        ''' Because rtfBlock is a Structure, this changes only the variable it is called on, and
        ''' calling it on a copy such as a value read out of a list leaves the original unchanged.
        ''' On success the result stays at the eRtfError default value; any exception is printed and
        ''' reported as Assertion.
        ''' </summary>
        Public Function AddChar(ByVal pCh As Char) As eRtfError
            Try
                Me.Text = Me.Text + pCh
            Catch ex As Exception
                Debug.Print("RTF AddChar Error: {0}", ex)
                AddChar = eRtfError.Assertion
            End Try
        End Function


        ''' <summary>
        ''' RtfColor must be set first, or this throws a NullReferenceException.
        ''' </summary>
        Public Function GetColor() As Color
            Return Me.RtfColor.rtfColor
        End Function


        ''' <summary>
        ''' Empty text or a missing TextFont gives SizeF.Empty, and so does any exception from
        ''' measuring. Text and Format must not be Nothing, because both are used before the Try.
        ''' </summary>
        Public Function BlockSize(ByVal pG As Graphics) As SizeF

            Dim Width As Single = 0.0!
            Dim size As SizeF

            If Text.Length = 0 Then
                Return SizeF.Empty
            End If

            If Format.TextFont Is Nothing Then
                Return SizeF.Empty
            End If

            Try
                size = pG.MeasureString(Me.Text, Format.TextFont)
                size.Width -= Width
                Return size
            Catch ex As Exception
                Debug.Print("rtfBlock:BlockSize Error ->{0}", ex.Message)
                Return SizeF.Empty
            End Try
        End Function

        ''' <summary>
        ''' Uses the same early returns as BlockSize, but there is no Try here, so errors from
        ''' MeasureString reach the caller.
        ''' </summary>
        Public Function BlockWidthPixels(ByVal pG As Graphics) As Single
            Dim Width As Single = 0.0!
            Dim size As SizeF

            If Text.Length = 0 Then
                Return 0.0!
            End If

            If Format.TextFont Is Nothing Then
                Return 0.0!
            End If
            size = pG.MeasureString(Me.Text, Format.TextFont)
            Width = size.Width

            Return Width

        End Function

        Public Function BlockHeightPixels(ByVal pG As Graphics) As Single
            Dim Height As Single = 0.0!
            Dim size As SizeF

            If Text.Length = 0 Then
                Return 0.0!
            End If

            If Format.TextFont Is Nothing Then
                Return 0.0!
            End If
            size = pG.MeasureString(Me.Text, Format.TextFont)
            Height = size.Height
            ' The value returned is the font's line spacing at the Graphics resolution, so any
            ' non-empty text in the same font gets the same height.
            Height = Format.TextFont.GetHeight(pG)

            Return Height

        End Function

    End Structure 'rtfBlock

End Namespace
