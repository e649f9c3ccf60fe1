Option Strict Off
Option Explicit On

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region " Resources, Notes and Search Openers "

    ''' <summary>
    ''' Search > Resources by Name: the combined search opened on its resource-name criteria.
    ''' </summary>
    Private Sub SearchResourcesByName()
        ResetSelections()
        Dim fsa As New frmSearchAll(mProject, mBands, mTasks, mSelectedTasks)
        fsa.Show()
        fsa.tabcontrolSearchAll.SelectedTab = fsa.tabResourceName
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Note context menu > Properties: rich-text chart notes have their own properties dialog; every
    ''' other note or name opens the note properties.
    ''' </summary>
    Private Sub ShowNoteProperties(ByVal pNote As cTextBox)
        If pNote Is Nothing Then Exit Sub
        If pNote.IsChartNoteRTF Then
            Dim ofRichText As New frmPropertitesRichText(mProject, pNote)
            ofRichText.ShowDialog()
        Else
            Dim ofNote As New frmPropertiesNote(mProject, pNote)
            ofNote.ShowDialog()
        End If
        pbxChartRefresh()
    End Sub

#End Region

End Class
