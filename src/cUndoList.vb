Option Explicit On
Imports System
Imports System.Collections
Imports System.Collections.Generic

''' <summary>
''' Two stacks of entries, each a cUndoTask or cUndoBand tagged with a move ID. Consecutive
''' entries that share a move ID form one step, and undo or redo handles them together. Each Add
''' is a new change, so it clears the redo stack.
''' </summary>
Public Class cUndoList

    Private mUndos As New Stack
    Private mReDos As New Stack
    ''' <summary>
    ''' This move ID is used by the Add overloads that take no ID. Add with an ID replaces it,
    ''' and it goes back to 1 after Clear or a full undo.
    ''' </summary>
    Private mLastMoveID As Long = 1

    Public Sub Clear()
        mUndos.Clear()
        mReDos.Clear()
        mLastMoveID = 1
    End Sub

    ''' <summary>
    ''' Every task is given the same move ID, so the whole set is reversed in one step.
    ''' </summary>
    Public Sub Add(ByVal pTasks As colTasks, ByVal pMoveID As Long)
        For Each lTask As cTask In pTasks.TaskList
            Add(lTask, pMoveID)
        Next
    End Sub

    Public Sub Add(ByVal pTask As cTask)
        Add(pTask, mLastMoveID)
    End Sub

    ''' <summary>
    ''' Records saved values instead of a live task. It uses the current move ID and leaves it
    ''' unchanged.
    ''' </summary>
    Public Sub Add(ByVal pTaskID As Long, ByVal pStart As Date, ByVal pFinish As Date, ByVal pRowID As Integer)

        Try

            'Add to the undo list
            Dim lUndoTask As New cUndoTask(mLastMoveID, pTaskID, pStart, pFinish, pRowID)

            ' Add the little chunk to the list of undos.
            mUndos.Push(lUndoTask)
            mReDos.Clear()

        Catch ex As Exception
            Debug.Print("colUndos:Add Task -  ", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Makes pMoveID the current move, so later Add calls without an ID join this move.
    ''' </summary>
    Public Sub Add(ByRef pTask As cTask, ByVal pMoveID As Long)

        Try

            mLastMoveID = pMoveID

            'Add to the undo list
            Dim lUndoTask As New cUndoTask(pMoveID, pTask)

            'Add the little chunk to the list of undos.
            mUndos.Push(lUndoTask)
            mReDos.Clear()

        Catch ex As Exception
            Debug.Print("colUndos:Add Task -  ", ex.Message)
        End Try

    End Sub

    Public Sub Add(ByVal pBand As cBand)
        Add(pBand, mLastMoveID)
    End Sub

    Public Sub Add(ByRef pBand As cBand, ByVal pMoveID As Long)

        Try

            mLastMoveID = pMoveID

            ' Add to the undo list
            Dim lUndoBand As New cUndoBand(pMoveID, pBand)

            ' Add the little chunk to the list of undos.
            mUndos.Push(lUndoBand)
            mReDos.Clear()

        Catch ex As Exception
            Debug.Print("colUndos:Add Band -  ", ex.Message)
        End Try

    End Sub

    Public ReadOnly Property RedoCount() As Integer
        Get
            Return (mReDos.Count)
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return (mUndos.Count)
        End Get
    End Property

    Public ReadOnly Property LastUndo() As cUndoTask
        Get
            'Returns the last undo task but does not remove it from the list.

            If mUndos.Count = 0 Then
                ' Nothing means there is nothing to undo, or the last entry is a band. Otherwise
                ' the top entry stays on the stack.
                Return Nothing
            Else
                Return TryCast(mUndos.Peek(), cUndoTask)
            End If
        End Get
    End Property

    Public Sub Redo(ByVal pTasks As colTasks, ByVal pBands As colBands)

        Dim lBand As cUndoBand
        Dim lTask As cUndoTask
        Dim lObj As Object
        Dim lProject As cDalreliaProject

        ' Only entries with the top entry's move ID are redone. The first entry from another
        ' move is pushed back and stops the loop.
        Dim lMoveID As Long = LastRedoMoveID()

        Try

            If Not pTasks Is Nothing Then
                lProject = pTasks.Project
            ElseIf Not pBands Is Nothing Then
                lProject = pBands.Project
            Else
                ' With neither collection there is no project, so neither stack is touched.
                Exit Sub
            End If

            'If you redo band A, and it makes baand B and C redo, then redo band A and band B and C
            While mReDos.Count > 0

                lObj = mReDos.Pop

                If TypeOf lObj Is cUndoTask Then
                    lTask = DirectCast(lObj, cUndoTask)
                    If Not RedoTask(DirectCast(lObj, cUndoTask), lMoveID, pTasks, lProject) Then
                        mReDos.Push(lTask)
                        Exit While
                    End If
                ElseIf TypeOf lObj Is cUndoBand Then
                    lBand = DirectCast(lObj, cUndoBand)
                    If Not RedoBand(lBand, lMoveID, pBands) Then
                        mReDos.Push(lBand)
                        Exit While
                    End If

                End If

            End While

            ' set the last move id so new moves don't get added to this module
            mLastMoveID = LastUndoMoveID() + 1

        Catch ex As Exception
            Debug.Print("Error Redo: {0}", ex.Message)
        End Try

    End Sub

    Public Sub Undo(ByVal pTasks As colTasks, ByVal pBands As colBands)

        Dim lBand As cUndoBand
        Dim lTask As cUndoTask

        ' Only the run of entries at the top with this ID is undone. A later entry with the
        ' same ID behind another move stays.
        Dim lMoveId As Long = LastUndoMoveID()
        Dim lProject As cDalreliaProject
        Dim lObj As Object

        Try

            If Not pTasks Is Nothing Then
                lProject = pTasks.Project
            ElseIf Not pBands Is Nothing Then
                lProject = pBands.Project
            Else
                Exit Sub
            End If

            While mUndos.Count > 0

                lObj = mUndos.Pop

                'If pre(B) post(A) popped out, so A is the last move id, the next is CC/pre(A)
                'And then this check allows a second go around if A triggers other movements 
                If TypeOf lObj Is cUndoTask Then
                    lTask = DirectCast(lObj, cUndoTask)
                    If Not UndoTask(DirectCast(lObj, cUndoTask), lMoveId, pTasks, lProject) Then
                        mUndos.Push(lTask)
                        ' Stopping at an earlier move makes it the current one, so Add without
                        ' an ID joins it.
                        mLastMoveID = lTask.MoveID
                        Exit While
                    End If
                ElseIf TypeOf lObj Is cUndoBand Then
                    lBand = DirectCast(lObj, cUndoBand)
                    If Not UndoBand(lBand, lMoveId, pBands) Then
                        mUndos.Push(lBand)
                        mLastMoveID = lBand.MoveID
                        Exit While
                    End If
                End If

            End While

        Catch ex As Exception
            Debug.Print("Error Undo: {0}", ex.Message)
        End Try

        ' Reset last move id (for Undo Add) when stack is empty
        If mUndos.Count = 0 Then
            mLastMoveID = 1
        End If

    End Sub

    ''' <summary>
    ''' Returns False when the entry belongs to another move or no band collection is given, which
    ''' ends the caller's loop and keeps the entry. On a match, the band's present row goes onto the
    ''' redo stack under the same ID before the band is moved back. A band missing from pBands is
    ''' dropped but still counts as undone.
    ''' </summary>
    Public Function UndoBand(ByVal pUndoBand As cUndoBand, ByVal pMoveID As Long, ByVal pBands As colBands) As Boolean

        Dim lRedoBand As cUndoBand
        Dim lBand As cBand

        ' If the action wasn't part of this move - then return
        With pUndoBand

            If pMoveID = .MoveID AndAlso Not pBands Is Nothing Then

                lBand = pBands.Item(.BandID)
                ' Save the move for the redo list.

                If Not (lBand Is Nothing) Then
                    lRedoBand = New cUndoBand(pMoveID, lBand)
                    mReDos.Push(lRedoBand)

                    lBand.MoveToNewRow(.RowID)
                End If

                Return True

            Else
                Return False
            End If

        End With

    End Function

    ''' <summary>
    ''' Mirror of UndoBand: the band's present row goes onto the undo stack before it is moved
    ''' to the saved row. A False result means another move, or no band collection.
    ''' </summary>
    Public Function RedoBand(ByVal pRedoBand As cUndoBand, ByVal pMoveID As Long, ByVal pBands As colBands) As Boolean

        Dim lUndoBand As cUndoBand
        Dim lBand As cBand

        ' If the action wasn't part of this move - then return
        With pRedoBand

            If pMoveID = .MoveID AndAlso Not pBands Is Nothing Then
                lBand = pBands.Item(.BandID)
                ' Save the move for the redo list.
                If Not (lBand Is Nothing) Then
                    lUndoBand = New cUndoBand(pMoveID, lBand)
                    mUndos.Push(lUndoBand)

                    lBand.MoveToNewRow(.RowID)
                End If

                Return True
            Else
                Return False
            End If

        End With

    End Function

    ''' <summary>
    ''' On a match, the task's present dates and row are pushed for redo, then the saved ones
    ''' are restored. A task missing from pTasks is dropped but still returns True. A False result
    ''' means another move, or no task collection.
    ''' </summary>
    Public Function UndoTask(ByVal pUndoTask As cUndoTask, ByVal pMoveID As Long, ByVal pTasks As colTasks, ByVal pProject As cDalreliaProject) As Boolean

        Dim lRedoTask As cUndoTask
        Dim lTask As cTask

        With pUndoTask
            ' If the action wasn't part of this move - then return
            If pMoveID = .MoveID AndAlso Not pTasks Is Nothing Then

                lTask = pTasks.Item(.TaskID)

                ' Save the move for the redo list.
                If Not (lTask Is Nothing) Then
                    lRedoTask = New cUndoTask(pMoveID, lTask)
                    mReDos.Push(lRedoTask)

                    lTask.Start = .Start
                    lTask.Finish = .Finish

                    lTask.MoveToNewRow(pProject, .RowID)
                End If

                Return True
            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Mirror of UndoTask: present state goes onto the undo stack, then the saved dates and row
    ''' are applied. A False result means another move, or no task collection.
    ''' </summary>
    Public Function RedoTask(ByVal pRedoTask As cUndoTask, ByVal pMoveID As Long, ByVal pTasks As colTasks, ByVal pProject As cDalreliaProject) As Boolean

        Dim lUndoTask As cUndoTask
        Dim lTask As cTask

        With pRedoTask
            ' If the action wasn't part of this move - then return
            If pMoveID = .MoveID AndAlso Not pTasks Is Nothing Then
                lTask = pTasks.Item(.TaskID)

                ' Save the move for the redo list.
                If Not (lTask Is Nothing) Then
                    lUndoTask = New cUndoTask(pMoveID, lTask)
                    mUndos.Push(lUndoTask)

                    lTask.Start = .Start
                    lTask.Finish = .Finish

                    lTask.MoveToNewRow(pProject, .RowID)
                End If

                Return True
            Else
                Return False
            End If
        End With
    End Function

    Public Function LastMoveID() As Long
        'Returns the last move id, which is used to stop any cascading UNDO changes.
        Return (mLastMoveID)
    End Function

    ''' <summary>
    ''' Returns 0 when the stack is empty or the top entry is of neither type.
    ''' </summary>
    Public Function LastUndoMoveID() As Long
        ' Returns the moveid of the last undo action - which is the one to undo.

        If mUndos.Count > 0 Then
            Dim lTask As cUndoTask
            Dim lBand As cUndoBand
            Dim lObj As Object = mUndos.Peek

            If TypeOf lObj Is cUndoTask Then
                lTask = DirectCast(lObj, cUndoTask)
                Return (lTask.MoveID)
            ElseIf TypeOf lObj Is cUndoBand Then
                lBand = DirectCast(lObj, cUndoBand)
                Return (lBand.MoveID)
            Else
                Return (0)
            End If

        Else
            Return (0)
        End If

    End Function

    ''' <summary>
    ''' Returns 0 when the stack is empty or the top entry is of neither type.
    ''' </summary>
    Public Function LastRedoMoveID() As Long
        ' Returns the moveid of the last redo action in the list - this is the move to redo.
        If mReDos.Count > 0 Then
            Dim lTask As cUndoTask
            Dim lBand As cUndoBand
            Dim lObj As Object = mReDos.Peek

            If TypeOf lObj Is cUndoTask Then
                lTask = DirectCast(lObj, cUndoTask)
                Return (lTask.MoveID)
            ElseIf TypeOf lObj Is cUndoBand Then
                lBand = DirectCast(lObj, cUndoBand)
                Return (lBand.MoveID)
            Else
                Return (0)
            End If

        Else
            Return (0)
        End If

    End Function

End Class
