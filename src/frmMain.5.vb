Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports gh = ghChart

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Menu Item Declarations "

#End Region

End Class
