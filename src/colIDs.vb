''' <summary>
''' Keeps a list of Long IDs on top of CollectionBase. Add and Insert accept duplicates, but
''' AddCollection appends only IDs not yet present, checking against the list as it grows, so
''' repeats inside pColIDs are added once. ToString puts a comma after every ID, giving "" for an
''' empty list and "3,7," for two.
''' </summary>
Public Class colIDs
   Inherits CollectionBase

   Public Sub AddCollection(ByVal pColIDs As colIDs)
       For Each lID As Long In pColIDs
           If Not List.Contains(lID) Then
               List.Add(lID)
           End If
       Next
   End Sub

   Public Sub Add(ByVal pID As Long)
       List.Add(pID)
   End Sub

   Public Function Contains(ByVal pID As Long) As Boolean
       Return List.Contains(pID)
   End Function

   Public Function IndexOf(ByVal pID As Long) As Integer
       Return List.IndexOf(pID)
   End Function

   Public Sub Insert(ByVal pIndex As Integer, ByVal pID As Long)
       List.Insert(pIndex, pID)
   End Sub

   Default Public ReadOnly Property Item(ByVal pIndex As Integer) As Long
       Get
           Return DirectCast(List(pIndex), Long)
       End Get
   End Property

   Public Sub Remove(ByVal pID As Long)
       List.Remove(pID)
   End Sub
   Public Overrides Function ToString() As String
       Dim lstr As String = ""
       For Each lID As Long In List
           lstr &= lID.ToString & ","
       Next
       Return lstr
   End Function


End Class
