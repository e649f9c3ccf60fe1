' Builds the form around a given project and task, turning the task-edit flag on and the band-edit
' flag off.
Option Explicit On

Partial Public Class frmAccountingCost3
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask)
        MyBase.New()
        Me.InitializeComponent()

        Me.mProject = pProject
        Me.mTask = pTask
        Me.mEditTask = True
        Me.mEditBand = False
    End Sub

    Private bFormLoaded As Boolean = False
    ''' <summary>
    ''' Friend scope lets other code in the same assembly read or change these flags.
    ''' </summary>
    Friend mEditTask As Boolean = False
    Friend mEditBand As Boolean = False
End Class
