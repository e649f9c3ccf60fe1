Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Dalrelia.ChartEnums
Imports CDSDK.cdRegistry

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
