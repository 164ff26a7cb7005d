<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActe))
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.txtDeedNumber = New System.Windows.Forms.TextBox
        Me.lblDeedNumber = New System.Windows.Forms.Label
        Me.lblDeedDate = New System.Windows.Forms.Label
        Me.txtDeedDate = New System.Windows.Forms.MaskedTextBox
        Me.lblDeedAuthority = New System.Windows.Forms.Label
        Me.txtDeedAuthority = New System.Windows.Forms.TextBox
        Me.lblDeedType = New System.Windows.Forms.Label
        Me.cmbDeedType = New System.Windows.Forms.ComboBox
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.cmdCancel)
        Me.Panel3.Controls.Add(Me.cmdOk)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 172)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(304, 59)
        Me.Panel3.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Campurile ingrosate sunt obligatorii!"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(227, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Renunta"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(156, 8)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 5
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'txtDeedNumber
        '
        Me.txtDeedNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDeedNumber.Location = New System.Drawing.Point(61, 36)
        Me.txtDeedNumber.MaxLength = 50
        Me.txtDeedNumber.Name = "txtDeedNumber"
        Me.txtDeedNumber.Size = New System.Drawing.Size(231, 20)
        Me.txtDeedNumber.TabIndex = 1
        '
        'lblDeedNumber
        '
        Me.lblDeedNumber.AutoSize = True
        Me.lblDeedNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeedNumber.Location = New System.Drawing.Point(12, 39)
        Me.lblDeedNumber.Name = "lblDeedNumber"
        Me.lblDeedNumber.Size = New System.Drawing.Size(43, 13)
        Me.lblDeedNumber.TabIndex = 7
        Me.lblDeedNumber.Text = "Numar"
        '
        'lblDeedDate
        '
        Me.lblDeedDate.AutoSize = True
        Me.lblDeedDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeedDate.Location = New System.Drawing.Point(12, 70)
        Me.lblDeedDate.Name = "lblDeedDate"
        Me.lblDeedDate.Size = New System.Drawing.Size(34, 13)
        Me.lblDeedDate.TabIndex = 9
        Me.lblDeedDate.Text = "Data"
        '
        'txtDeedDate
        '
        Me.txtDeedDate.Location = New System.Drawing.Point(61, 67)
        Me.txtDeedDate.Mask = "00.00.0000"
        Me.txtDeedDate.Name = "txtDeedDate"
        Me.txtDeedDate.Size = New System.Drawing.Size(70, 20)
        Me.txtDeedDate.TabIndex = 2
        '
        'lblDeedAuthority
        '
        Me.lblDeedAuthority.AutoSize = True
        Me.lblDeedAuthority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeedAuthority.Location = New System.Drawing.Point(12, 131)
        Me.lblDeedAuthority.Name = "lblDeedAuthority"
        Me.lblDeedAuthority.Size = New System.Drawing.Size(121, 13)
        Me.lblDeedAuthority.TabIndex = 11
        Me.lblDeedAuthority.Text = "Autoritatea emitenta"
        '
        'txtDeedAuthority
        '
        Me.txtDeedAuthority.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDeedAuthority.Location = New System.Drawing.Point(139, 128)
        Me.txtDeedAuthority.Name = "txtDeedAuthority"
        Me.txtDeedAuthority.Size = New System.Drawing.Size(153, 20)
        Me.txtDeedAuthority.TabIndex = 4
        '
        'lblDeedType
        '
        Me.lblDeedType.AutoSize = True
        Me.lblDeedType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeedType.Location = New System.Drawing.Point(12, 99)
        Me.lblDeedType.Name = "lblDeedType"
        Me.lblDeedType.Size = New System.Drawing.Size(25, 13)
        Me.lblDeedType.TabIndex = 13
        Me.lblDeedType.Text = "Tip"
        '
        'cmbDeedType
        '
        Me.cmbDeedType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeedType.FormattingEnabled = True
        Me.cmbDeedType.Location = New System.Drawing.Point(61, 96)
        Me.cmbDeedType.Name = "cmbDeedType"
        Me.cmbDeedType.Size = New System.Drawing.Size(231, 21)
        Me.cmbDeedType.TabIndex = 3
        '
        'frmActe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 231)
        Me.Controls.Add(Me.cmbDeedType)
        Me.Controls.Add(Me.lblDeedType)
        Me.Controls.Add(Me.txtDeedAuthority)
        Me.Controls.Add(Me.lblDeedAuthority)
        Me.Controls.Add(Me.txtDeedDate)
        Me.Controls.Add(Me.lblDeedDate)
        Me.Controls.Add(Me.txtDeedNumber)
        Me.Controls.Add(Me.lblDeedNumber)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Introducere/Editare Acte"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents txtDeedNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblDeedNumber As System.Windows.Forms.Label
    Friend WithEvents lblDeedDate As System.Windows.Forms.Label
    Friend WithEvents txtDeedDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDeedAuthority As System.Windows.Forms.Label
    Friend WithEvents txtDeedAuthority As System.Windows.Forms.TextBox
    Friend WithEvents lblDeedType As System.Windows.Forms.Label
    Friend WithEvents cmbDeedType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
