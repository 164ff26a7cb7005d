<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartiComune
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartiComune))
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.cmdOk = New System.Windows.Forms.Button
        Me.lstCommonParts = New System.Windows.Forms.ListBox
        Me.lblCommonPartType = New System.Windows.Forms.Label
        Me.lblCommonParts = New System.Windows.Forms.Label
        Me.lstCommonPartType = New System.Windows.Forms.ListBox
        Me.cmdAddAll = New System.Windows.Forms.Button
        Me.cmdAddSelected = New System.Windows.Forms.Button
        Me.cmdRemoveAll = New System.Windows.Forms.Button
        Me.cmdRemoveSelected = New System.Windows.Forms.Button
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.cmdOk)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 196)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(436, 46)
        Me.pnlButtons.TabIndex = 25
        '
        'cmdOk
        '
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(349, 11)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 23)
        Me.cmdOk.TabIndex = 28
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'lstCommonParts
        '
        Me.lstCommonParts.FormattingEnabled = True
        Me.lstCommonParts.Location = New System.Drawing.Point(243, 26)
        Me.lstCommonParts.Name = "lstCommonParts"
        Me.lstCommonParts.ScrollAlwaysVisible = True
        Me.lstCommonParts.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCommonParts.Size = New System.Drawing.Size(181, 160)
        Me.lstCommonParts.TabIndex = 26
        '
        'lblCommonPartType
        '
        Me.lblCommonPartType.AutoSize = True
        Me.lblCommonPartType.Location = New System.Drawing.Point(9, 10)
        Me.lblCommonPartType.Name = "lblCommonPartType"
        Me.lblCommonPartType.Size = New System.Drawing.Size(70, 13)
        Me.lblCommonPartType.TabIndex = 30
        Me.lblCommonPartType.Text = "Parti Comune"
        '
        'lblCommonParts
        '
        Me.lblCommonParts.AutoSize = True
        Me.lblCommonParts.Location = New System.Drawing.Point(240, 9)
        Me.lblCommonParts.Name = "lblCommonParts"
        Me.lblCommonParts.Size = New System.Drawing.Size(139, 13)
        Me.lblCommonParts.TabIndex = 31
        Me.lblCommonParts.Text = "Lista parti comune selectate"
        '
        'lstCommonPartType
        '
        Me.lstCommonPartType.FormattingEnabled = True
        Me.lstCommonPartType.Location = New System.Drawing.Point(12, 26)
        Me.lstCommonPartType.Name = "lstCommonPartType"
        Me.lstCommonPartType.ScrollAlwaysVisible = True
        Me.lstCommonPartType.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCommonPartType.Size = New System.Drawing.Size(173, 160)
        Me.lstCommonPartType.TabIndex = 32
        '
        'cmdAddAll
        '
        Me.cmdAddAll.Location = New System.Drawing.Point(197, 26)
        Me.cmdAddAll.Name = "cmdAddAll"
        Me.cmdAddAll.Size = New System.Drawing.Size(40, 23)
        Me.cmdAddAll.TabIndex = 33
        Me.cmdAddAll.Text = ">>"
        Me.cmdAddAll.UseVisualStyleBackColor = True
        '
        'cmdAddSelected
        '
        Me.cmdAddSelected.Location = New System.Drawing.Point(197, 55)
        Me.cmdAddSelected.Name = "cmdAddSelected"
        Me.cmdAddSelected.Size = New System.Drawing.Size(40, 23)
        Me.cmdAddSelected.TabIndex = 34
        Me.cmdAddSelected.Text = ">"
        Me.cmdAddSelected.UseVisualStyleBackColor = True
        '
        'cmdRemoveAll
        '
        Me.cmdRemoveAll.Location = New System.Drawing.Point(197, 163)
        Me.cmdRemoveAll.Name = "cmdRemoveAll"
        Me.cmdRemoveAll.Size = New System.Drawing.Size(40, 23)
        Me.cmdRemoveAll.TabIndex = 36
        Me.cmdRemoveAll.Text = " <<"
        Me.cmdRemoveAll.UseVisualStyleBackColor = True
        '
        'cmdRemoveSelected
        '
        Me.cmdRemoveSelected.Location = New System.Drawing.Point(197, 134)
        Me.cmdRemoveSelected.Name = "cmdRemoveSelected"
        Me.cmdRemoveSelected.Size = New System.Drawing.Size(40, 23)
        Me.cmdRemoveSelected.TabIndex = 35
        Me.cmdRemoveSelected.Text = "<"
        Me.cmdRemoveSelected.UseVisualStyleBackColor = True
        '
        'frmPartiComune
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 242)
        Me.Controls.Add(Me.cmdRemoveAll)
        Me.Controls.Add(Me.cmdRemoveSelected)
        Me.Controls.Add(Me.cmdAddSelected)
        Me.Controls.Add(Me.cmdAddAll)
        Me.Controls.Add(Me.lstCommonPartType)
        Me.Controls.Add(Me.lblCommonParts)
        Me.Controls.Add(Me.lblCommonPartType)
        Me.Controls.Add(Me.lstCommonParts)
        Me.Controls.Add(Me.pnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPartiComune"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Introducere/editare parti comune"
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents lstCommonParts As System.Windows.Forms.ListBox
    Friend WithEvents lblCommonPartType As System.Windows.Forms.Label
    Friend WithEvents lblCommonParts As System.Windows.Forms.Label
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents lstCommonPartType As System.Windows.Forms.ListBox
    Friend WithEvents cmdAddAll As System.Windows.Forms.Button
    Friend WithEvents cmdAddSelected As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveAll As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveSelected As System.Windows.Forms.Button
End Class
