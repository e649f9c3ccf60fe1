Imports System.Drawing.Drawing2D

Partial Public Class frmPropertiesTask
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the displayed task's class and name settings into the temporary values the controls
    ''' edit (as frmTaskClass does for a class). Line styles and the name properties are clones, so
    ''' nothing reaches the task or its class before Apply or OK. Runs again after the class combo
    ''' changes the task's class, so mProperties follows the task.
    ''' </summary>
    Private Sub InitializeTempVariables()
        mProperties = mDisplayedTask.Properties
        mPropertiesName = mDisplayedTask.TaskName.PropertiesNote

        With mProperties
            tTaskLineHeightInches = .TaskLineHeightInches
            tTaskRectangleHeightInches = .TaskRectangleHeightInches
            tTaskDisplayStyle = .TaskBarStyle
            tTaskLineStyle = .TaskLineStyle.Clone
            tTaskLineProgressStyle = .TaskLineProgressStyle.Clone
            tTaskLineProgressOffsetInches = .TaskProgressOffsetInches
            tTaskFillEndHandle = .TaskFillEndHandle
        End With

        With mProperties.ChartColor
            tTaskLineNormalColor = .TaskFill
            tTaskLineCompleteColor = .TaskComplete
            tTaskProgressHatchForeColor = .ProgressHatchForeground
            tTaskProgressHatchBackColor = .ProgressHatchBackground
            tTaskProgressHatchStyle = .ProgressHatchStyle
        End With

        tPropertiesTaskName = mPropertiesName.Clone
        tTaskDurationType = mDisplayedTask.DurationType

        If tTaskProgressHatchBrush IsNot Nothing Then tTaskProgressHatchBrush.Dispose()
        tTaskProgressHatchBrush = New HatchBrush(tTaskProgressHatchStyle, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor)
        tTaskProgressHatchBox = New Rectangle(0, 0, pbxTaskProgressLineHatch.Width, pbxTaskProgressLineHatch.Height)
    End Sub

End Class
