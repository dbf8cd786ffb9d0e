''' <summary>
''' The modeless window of View > Events Window: frmMain's chart event handlers insert a line at
''' the top of lstEvents for each event, so the newest stands first.
''' </summary>
Public Class frmEvents
    Inherits System.Windows.Forms.Form

    Friend WithEvents lstEvents As System.Windows.Forms.ListBox

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lstEvents = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'lstEvents
        '
        Me.lstEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstEvents.IntegralHeight = False
        Me.lstEvents.Name = "lstEvents"
        '
        'frmEvents
        '
        Me.ClientSize = New System.Drawing.Size(240, 344)
        Me.Controls.Add(Me.lstEvents)
        Me.Name = "frmEvents"
        Me.ShowInTaskbar = False
        ' frmMain places the window beside the chart through Left and Top.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Chart Events"
        Me.ResumeLayout(False)
    End Sub

End Class
