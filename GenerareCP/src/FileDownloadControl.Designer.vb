<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileDownloadControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.FileNameLabel = New System.Windows.Forms.Label
        Me.DownloadProgressLabel = New System.Windows.Forms.Label
        Me.DownloadSpeedTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.KbSecToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FileNameLabel
        '
        Me.FileNameLabel.AutoSize = True
        Me.FileNameLabel.Location = New System.Drawing.Point(76, 42)
        Me.FileNameLabel.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.FileNameLabel.Name = "FileNameLabel"
        Me.FileNameLabel.Size = New System.Drawing.Size(0, 13)
        Me.FileNameLabel.TabIndex = 2
        '
        'DownloadProgressLabel
        '
        Me.DownloadProgressLabel.AutoSize = True
        Me.DownloadProgressLabel.Location = New System.Drawing.Point(76, 67)
        Me.DownloadProgressLabel.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.DownloadProgressLabel.Name = "DownloadProgressLabel"
        Me.DownloadProgressLabel.Size = New System.Drawing.Size(0, 13)
        Me.DownloadProgressLabel.TabIndex = 3
        '
        'DownloadSpeedTimer
        '
        Me.DownloadSpeedTimer.Interval = 1000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.KbSecToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 102)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(301, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(170, 16)
        '
        'KbSecToolStripStatusLabel
        '
        Me.KbSecToolStripStatusLabel.Name = "KbSecToolStripStatusLabel"
        Me.KbSecToolStripStatusLabel.Size = New System.Drawing.Size(114, 17)
        Me.KbSecToolStripStatusLabel.Spring = True
        Me.KbSecToolStripStatusLabel.Text = "0 KB/s"
        Me.KbSecToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Download:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Completat:"
        '
        'FileDownloadControl
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.DownloadProgressLabel)
        Me.Controls.Add(Me.FileNameLabel)
        Me.Name = "FileDownloadControl"
        Me.Size = New System.Drawing.Size(301, 124)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FileNameLabel As System.Windows.Forms.Label
    Friend WithEvents DownloadProgressLabel As System.Windows.Forms.Label
    Friend WithEvents DownloadSpeedTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents KbSecToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
