Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks
Imports System.ComponentModel

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

End Class
