' A tab control that calls SetWindowTheme from uxtheme.dll on its own window each time its handle
' is created.
Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices

Public Class cTabControlXPFix
    Inherits TabControl

    <DllImport("uxtheme.dll", EntryPoint:="SetWindowTheme", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SetWindowTheme(ByVal hWnd As IntPtr, <[Optional](), DefaultParameterValue(""), MarshalAs(UnmanagedType.AnsiBStr)> ByRef pszSubAppName As String, <[Optional](), DefaultParameterValue(""), MarshalAs(UnmanagedType.AnsiBStr)> ByRef pszSubIdList As String) As Integer
    End Function

    'Fix for the TabControl/TabPage background color problems in Windows XP
    Private Sub Initialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        ' Theme settings belong to one native window, so a recreated handle gets the call again.
        SetWindowTheme(Handle, String.Empty, String.Empty)
    End Sub
End Class
