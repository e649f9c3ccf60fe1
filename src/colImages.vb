' Keeps a project's cImage objects in a SortedList keyed by integer ID. mImageList is a view of
' the values in ascending ID order, so enumeration, positional lookup and First and Last all
' follow the IDs. mMaxID tracks the highest ID seen, and new IDs are issued above it. Save and
' Load write and read one record, with Load re-adding each image through Add. After loading,
' ResetCollectionsAfterLoad passes the project and rows to each image.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Collections.Generic
Imports System.Linq

<System.Serializable()> _
Public Class colImages
#Region " Collection Class Code"
    Private mImages As New SortedList(Of Integer, cImage)
    ''' <summary>
    ''' Values of a SortedList is a live read-only view, so this list follows mImages as images are
    ''' added or removed.
    ''' </summary>
    Private mImageList As IList(Of cImage) = mImages.Values
    ''' <summary>
    ''' Remove never lowers this value, so GetUniqueID does not hand out the ID of a removed image
    ''' again.
    ''' </summary>
    Private mMaxID As Integer
#End Region

#Region " Serialization "

    Public Function Save(pBF As BinaryWriter) As Boolean
        Dim iImage As cImage

        Try

            ' The record holds a type byte, mMaxID, an Int32 count, each image's own record and an
            ' Int32 end marker. Load reads these back in the same order.
            pBF.Write(CByte(eRecordType.recImages))
            pBF.Write(mMaxID)   '7-->8

            'Save the images.
            If Me.mImages.Count > 0 Then
                pBF.Write(Me.mImages.Count)

                For Each iImage In mImageList
                    ' A failing image stops the save at once and leaves the record unfinished in
                    ' the stream.
                    If Not iImage.Save(pBF) Then Return False
                Next
            Else
                pBF.Write(0)
            End If

            pBF.Write(CInt(eEndRecordType.recImages))
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Images:" + vbNewLine + ex.Message, vbCritical)
            Return False
        End Try

    End Function

    Public Function Load(ByVal pProject As cDalreliaProject, pBF As BinaryReader) As Boolean

        ' 7 --> 8 Added MaxID Data.
        Dim lReadCode As Byte
        Dim lCount As Integer
        Dim lImage As cImage
        Dim lEndCode As Integer

        'Confirm Beginning of Structure
        lReadCode = pBF.ReadByte
        If lReadCode <> eRecordType.recImages Then
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colProjectImages - Invalid Record")
            Return False
        End If

        ' mMaxID is restored before the images, so Add raises it only for IDs above the saved
        ' value.
        mMaxID = pBF.ReadInt32

        'Number of images.
        lCount = pBF.ReadInt32

        If lCount > 0 Then 'There are images to load
            For n As Integer = 1 To lCount
                ' Each image reads its own record and is keyed by its stored ID. A failure ends
                ' the load with the earlier images already added.
                lImage = New cImage(pProject)
                If lImage.Load(pProject, pBF) Then
                    Me.Add(lImage)
                Else
                    Return False
                End If
            Next
        End If

        'Confirm End of Structure
        If pProject.sLoadFileVersion.Build >= 126 Then
            lEndCode = pBF.ReadInt32
            If lEndCode <> eEndRecordType.recImages Then
                MsgBox("Error Reading Images Collection Record")
                Return False
            End If
        End If


        Return True
    End Function

    Public ReadOnly Property ImageList() As IList(Of cImage)
        Get
            Return mImageList
        End Get
    End Property

    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows)
        For Each iImage In ImageList
            iImage.ResetCollectionsAfterLoad(pProject, pRows)
        Next
    End Sub

#End Region

#Region " Drawing Indifferent "

    Public Sub Draw(ByVal pProperties As cProperties, _
                    ByVal pG As Graphics, _
                    ByVal pXscale As Single, _
                    ByVal pYscale As Single, _
                    ByVal pYoffset As Integer, _
                    ByVal pHideNotes As Boolean, _
                    ByVal pChartStartXOffset As Integer, _
                    ByVal pChartZoomWidth As Integer, _
                    ByVal pChartBoundsPixels As Rectangle, _
                    ByVal pChartStartDayXStartPixels As Integer)
        Dim lCount As Integer
        Dim lClass As cImage = Nothing
        Dim lID As String
        lCount = 0
        Dim lTBoffset As Single = pProperties.TaskBarOffset
        Dim lTBGapoffset As Single = pProperties.TaskBarOffsetHalf

        Try

            ' Images are drawn in ascending ID order. An exception stops the remaining images, and
            ' the message names the image by ID, or by position if none is set.
            For Each lClass In Me.mImageList
                lCount += 1
                lClass.Draw(pG, pChartStartXOffset, pChartZoomWidth, pChartBoundsPixels, pChartStartDayXStartPixels, pYoffset, False, 0)
            Next
        Catch ex As Exception
            If lClass IsNot Nothing Then
                lID = CStr(lClass.ID)
            Else
                lID = "#" & CStr(lCount)
            End If
            MsgBox("Error in Image Draw " + lID + vbNewLine + ex.Message, vbExclamation)
        End Try

    End Sub

#End Region

#Region " Get Item out of list "

    ''' <summary>
    ''' Takes a Value parameter of type cImage
    ''' Returns the key value
    ''' </summary>
    ''' <remarks>Adds a Class to a specific list in the collection.</remarks>
    Public Overloads Function Add(ByRef Value As cImage) As Integer
        ' An image with the same ID is removed first, so the new object replaces it. ID 0 means
        ' unassigned: with IDs 3 and 7 present, the image gets 8.
        If Me.mImages.ContainsKey(Value.ID) Then Me.Remove(Value)
        If Value.ID = 0 Then
            Value.ID = GetUniqueID()
        End If
        If Value.ID > mMaxID Then mMaxID = Value.ID
        Try
            Me.mImages.Add(Value.ID, Value)

        Catch ex As Exception
            Debug.Print("colProjectImages:Add: " & ex.Message)
            Return 0
        End Try
        Return Value.ID
    End Function

    Public Overloads Function AddByGUID(ByRef Value As cImage) As Integer
        With Value
            ' Matches by GUID rather than ID. A copy of an image already present takes over that
            ' image's ID, and any other image gets a fresh ID whatever ID it brought.
            If Me.ContainsGUID(.gID) Then
                Dim lOld As cImage = Me.ItemGUIDof(.gID)
                Me.Remove(lOld)
                .ID = lOld.ID
            Else
                .ID = 0
            End If

            If .ID = 0 Then
                .ID = GetUniqueID()
            End If
            If .ID > mMaxID Then mMaxID = .ID
            Try
                Me.mImages.Add(.ID, Value)

            Catch ex As Exception
                Debug.Print("colImages:Add: " & ex.Message)
                Return 0
            End Try

            Return .ID
        End With

    End Function
    Public Overloads Function ContainsGUID(ByVal pGUID As Guid) As Boolean
        Dim lImage As cImage = ItemGUIDof(pGUID)
        If lImage Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Overloads Function Contains(pPt As Point) As cImage
        For Each iImage In Me.mImageList
            If iImage.Contains(pPt) Then Return iImage
        Next
        Return Nothing
    End Function
    Private Function GetUniqueID() As Integer
        'Find the max ID
        For Each iImage In mImageList
            If iImage.ID > mMaxID Then
                mMaxID = iImage.ID
            End If
        Next
        Return mMaxID + 1
    End Function
    Private ReadOnly Property MaxID() As Integer
        Get
            Return mMaxID
        End Get
    End Property

    ''' <summary>
    ''' Copies images from one project to the other.
    ''' </summary>
    Public Function CopyImage(ByVal pProject As cDalreliaProject, ByVal pImageToCopy As cImage) As cImage
        ' The clone keeps the source GUID, so a later copy of the same image is found here instead
        ' of cloned again.
        Dim lImage As cImage = ItemGUIDof(pImageToCopy.gID)
        If lImage Is Nothing Then
            lImage = pImageToCopy.Clone(pProject)
            lImage.gID = pImageToCopy.gID
            Me.AddByGUID(lImage)
            pProject.Images.AddByGUID(lImage)
        End If
        Return lImage
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return Me.mImages.Count
        End Get
    End Property
    Public Sub Remove(ByVal Value As cImage)
        Try
            ' Removes by ID, so whatever image is stored under that ID goes, even a different
            ' object.
            Me.mImages.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colProjectImages:Remove: " & ex.Message)
        End Try
    End Sub

    Default Public Overloads ReadOnly Property Item(ByVal pKey As Integer) As cImage
        Get
            Dim lImage As cImage = Nothing
            If mImages.TryGetValue(pKey, lImage) Then
                Return lImage
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public Overloads ReadOnly Property ItemIndexOf(ByVal pIndex As Integer) As cImage
        Get
            Try
                ' Positions are 1-based in ID order: with IDs 4 and 9, index 2 gives ID 9. Out of
                ' range returns Nothing.
                Return mImageList.Item(pIndex - 1)
            Catch ex As Exception
                Debug.Print("colProjectImages:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property
    Public ReadOnly Property ItemGUIDof(ByVal pGUID As Guid) As cImage
        Get
            For Each iImage In mImageList
                Dim lID As Guid = iImage.gID
                If lID.ToString = pGUID.ToString Then
                    Return iImage
                End If
            Next
            Return Nothing
        End Get

    End Property

    Public ReadOnly Property Image(ByVal pImageID As Integer) As cImage
        Get
            ' pImageID goes to ItemIndexOf, so it is read as a 1-based position, not as the ID key
            ' Item uses.
            If pImageID > 0 Then
                If mImages.Count > 0 Then
                    Return ItemIndexOf(pImageID)
                Else
                    Return FirstImage
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public ReadOnly Property FirstImage() As cImage
        Get
            If mImages.Count = 0 Then Return Nothing
            Return mImageList(0)
        End Get
    End Property
    Public ReadOnly Property LastImage() As cImage
        Get
            If mImages.Count = 0 Then Return Nothing
            Return mImageList(mImages.Count - 1)
        End Get
    End Property

#End Region

End Class
