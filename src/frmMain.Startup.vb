Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for the Open and Save file dialogs, the
    ''' clipboard and drag-and-drop. Without this attribute those calls can fail at run time.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Blocks until this form closes, and ends the message loop with it.
        Application.Run(New frmMain())
    End Sub

    ''' <summary>
    ''' Created with no connection string and left unopened, so it must be configured before any
    ''' query runs.
    ''' </summary>
    Private conn As New System.Data.OleDb.OleDbConnection()
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds eight colors, indexes 0 through 7. Any category
    ''' index used to pick a color must stay within that range.
    ''' </summary>
    Private CatColors(7) As Color

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose. A finalizer call must not
        ' touch other managed objects.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is released on both paths.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
