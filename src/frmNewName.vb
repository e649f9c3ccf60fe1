''' <summary>
''' Edits the name of a colWorkTimeBlocks. The constructor loads the object's current name into the
''' text box. OK writes the text back to the same object before closing, while Cancel closes without
''' writing anything.
''' </summary>
Public Class frmNewName
    Private mName As String
    Private mWorkday As colWorkTimeBlocks

    Public Sub New(ByVal pObject As Object)

        InitializeComponent()

        If TypeOf pObject Is colWorkTimeBlocks Then
            mWorkday = pObject
            txtNewName.Text = mWorkday.Name
        Else
            MsgBox("Invalid Object", _
                 MsgBoxStyle.Exclamation)
        End If


    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        mWorkday.Name = txtNewName.Text
        Me.Close()
    End Sub

    Private Sub frmNewName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the dialog over ofMain with the same arithmetic as the other dialogs.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
    End Sub
End Class
