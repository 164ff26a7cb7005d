<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCladire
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCladire))
        Me.txtBuildNo = New System.Windows.Forms.TextBox
        Me.lblBuildNo = New System.Windows.Forms.Label
        Me.txtMeasuredArea = New System.Windows.Forms.TextBox
        Me.lblMeasuredArea = New System.Windows.Forms.Label
        Me.txtTotalArea = New System.Windows.Forms.TextBox
        Me.lblTotalArea = New System.Windows.Forms.Label
        Me.lblDestCode = New System.Windows.Forms.Label
        Me.cmbDestCode = New System.Windows.Forms.ComboBox
        Me.txtLevelsNo = New System.Windows.Forms.TextBox
        Me.lblLevelsNo = New System.Windows.Forms.Label
        Me.txtIUNo = New System.Windows.Forms.TextBox
        Me.lblIUNo = New System.Windows.Forms.Label
        Me.txtTaxValue = New System.Windows.Forms.TextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.lblTaxValue = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.grpAddress = New System.Windows.Forms.GroupBox
        Me.cmdBuildAddress = New System.Windows.Forms.Button
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.grpNotes = New System.Windows.Forms.GroupBox
        Me.chkAreActe = New System.Windows.Forms.CheckBox
        Me.txtSupActe = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTopoNo = New System.Windows.Forms.TextBox
        Me.lblTopoNo = New System.Windows.Forms.Label
        Me.txtUIInscrise = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlButtons.SuspendLayout()
        Me.grpAddress.SuspendLayout()
        Me.grpNotes.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBuildNo
        '
        Me.txtBuildNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuildNo.Location = New System.Drawing.Point(159, 12)
        Me.txtBuildNo.MaxLength = 200
        Me.txtBuildNo.Name = "txtBuildNo"
        Me.txtBuildNo.Size = New System.Drawing.Size(149, 20)
        Me.txtBuildNo.TabIndex = 0
        '
        'lblBuildNo
        '
        Me.lblBuildNo.AutoSize = True
        Me.lblBuildNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuildNo.Location = New System.Drawing.Point(9, 15)
        Me.lblBuildNo.Name = "lblBuildNo"
        Me.lblBuildNo.Size = New System.Drawing.Size(43, 13)
        Me.lblBuildNo.TabIndex = 9
        Me.lblBuildNo.Text = "Numar"
        '
        'txtMeasuredArea
        '
        Me.txtMeasuredArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMeasuredArea.Location = New System.Drawing.Point(159, 87)
        Me.txtMeasuredArea.MaxLength = 20
        Me.txtMeasuredArea.Name = "txtMeasuredArea"
        Me.txtMeasuredArea.Size = New System.Drawing.Size(149, 20)
        Me.txtMeasuredArea.TabIndex = 2
        '
        'lblMeasuredArea
        '
        Me.lblMeasuredArea.AutoSize = True
        Me.lblMeasuredArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasuredArea.Location = New System.Drawing.Point(9, 90)
        Me.lblMeasuredArea.Name = "lblMeasuredArea"
        Me.lblMeasuredArea.Size = New System.Drawing.Size(152, 13)
        Me.lblMeasuredArea.TabIndex = 11
        Me.lblMeasuredArea.Text = "Supr. construita masurata"
        '
        'txtTotalArea
        '
        Me.txtTotalArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalArea.Location = New System.Drawing.Point(159, 139)
        Me.txtTotalArea.Name = "txtTotalArea"
        Me.txtTotalArea.Size = New System.Drawing.Size(149, 20)
        Me.txtTotalArea.TabIndex = 4
        '
        'lblTotalArea
        '
        Me.lblTotalArea.AutoSize = True
        Me.lblTotalArea.Location = New System.Drawing.Point(9, 142)
        Me.lblTotalArea.Name = "lblTotalArea"
        Me.lblTotalArea.Size = New System.Drawing.Size(111, 13)
        Me.lblTotalArea.TabIndex = 13
        Me.lblTotalArea.Text = "Suprafata desfasurata"
        '
        'lblDestCode
        '
        Me.lblDestCode.AutoSize = True
        Me.lblDestCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDestCode.Location = New System.Drawing.Point(9, 168)
        Me.lblDestCode.Name = "lblDestCode"
        Me.lblDestCode.Size = New System.Drawing.Size(124, 13)
        Me.lblDestCode.TabIndex = 15
        Me.lblDestCode.Text = "Cod grupa destinatie"
        '
        'cmbDestCode
        '
        Me.cmbDestCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDestCode.DropDownWidth = 200
        Me.cmbDestCode.FormattingEnabled = True
        Me.cmbDestCode.Location = New System.Drawing.Point(159, 165)
        Me.cmbDestCode.Name = "cmbDestCode"
        Me.cmbDestCode.Size = New System.Drawing.Size(149, 21)
        Me.cmbDestCode.TabIndex = 5
        '
        'txtLevelsNo
        '
        Me.txtLevelsNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLevelsNo.Location = New System.Drawing.Point(159, 192)
        Me.txtLevelsNo.MaxLength = 3
        Me.txtLevelsNo.Name = "txtLevelsNo"
        Me.txtLevelsNo.Size = New System.Drawing.Size(149, 20)
        Me.txtLevelsNo.TabIndex = 6
        '
        'lblLevelsNo
        '
        Me.lblLevelsNo.AutoSize = True
        Me.lblLevelsNo.Location = New System.Drawing.Point(9, 195)
        Me.lblLevelsNo.Name = "lblLevelsNo"
        Me.lblLevelsNo.Size = New System.Drawing.Size(69, 13)
        Me.lblLevelsNo.TabIndex = 18
        Me.lblLevelsNo.Text = "Numar nivele"
        '
        'txtIUNo
        '
        Me.txtIUNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIUNo.Location = New System.Drawing.Point(159, 218)
        Me.txtIUNo.MaxLength = 3
        Me.txtIUNo.Name = "txtIUNo"
        Me.txtIUNo.Size = New System.Drawing.Size(149, 20)
        Me.txtIUNo.TabIndex = 7
        '
        'lblIUNo
        '
        Me.lblIUNo.AutoSize = True
        Me.lblIUNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIUNo.Location = New System.Drawing.Point(9, 221)
        Me.lblIUNo.Name = "lblIUNo"
        Me.lblIUNo.Size = New System.Drawing.Size(147, 13)
        Me.lblIUNo.TabIndex = 20
        Me.lblIUNo.Text = "Numar unitati individuale"
        '
        'txtTaxValue
        '
        Me.txtTaxValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxValue.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtTaxValue.Location = New System.Drawing.Point(159, 244)
        Me.txtTaxValue.MaxLength = 15
        Me.txtTaxValue.Name = "txtTaxValue"
        Me.txtTaxValue.Size = New System.Drawing.Size(149, 20)
        Me.txtTaxValue.TabIndex = 8
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'lblTaxValue
        '
        Me.lblTaxValue.AutoSize = True
        Me.lblTaxValue.Location = New System.Drawing.Point(9, 247)
        Me.lblTaxValue.Name = "lblTaxValue"
        Me.lblTaxValue.Size = New System.Drawing.Size(93, 13)
        Me.lblTaxValue.TabIndex = 22
        Me.lblTaxValue.Text = "Valoare impozitare"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(2, 14)
        Me.txtNotes.MaxLength = 4000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(280, 73)
        Me.txtNotes.TabIndex = 0
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.Label3)
        Me.pnlButtons.Controls.Add(Me.cmdCancel)
        Me.pnlButtons.Controls.Add(Me.cmdOk)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 498)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(319, 56)
        Me.pnlButtons.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Campurile ingrosate sunt obligatorii!"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(242, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Renunta"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(168, 6)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'grpAddress
        '
        Me.grpAddress.Controls.Add(Me.cmdBuildAddress)
        Me.grpAddress.Controls.Add(Me.txtAddress)
        Me.grpAddress.Location = New System.Drawing.Point(11, 294)
        Me.grpAddress.Name = "grpAddress"
        Me.grpAddress.Size = New System.Drawing.Size(297, 106)
        Me.grpAddress.TabIndex = 29
        Me.grpAddress.TabStop = False
        Me.grpAddress.Text = "Adresa"
        '
        'cmdBuildAddress
        '
        Me.cmdBuildAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBuildAddress.Location = New System.Drawing.Point(196, 76)
        Me.cmdBuildAddress.Name = "cmdBuildAddress"
        Me.cmdBuildAddress.Size = New System.Drawing.Size(95, 23)
        Me.cmdBuildAddress.TabIndex = 0
        Me.cmdBuildAddress.Text = "Adauga adresa"
        Me.cmdBuildAddress.UseVisualStyleBackColor = True
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.BackColor = System.Drawing.SystemColors.Control
        Me.txtAddress.Location = New System.Drawing.Point(2, 16)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(289, 54)
        Me.txtAddress.TabIndex = 1
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.txtNotes)
        Me.grpNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNotes.Location = New System.Drawing.Point(11, 399)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(297, 93)
        Me.grpNotes.TabIndex = 30
        Me.grpNotes.TabStop = False
        Me.grpNotes.Text = "Mentiuni"
        '
        'chkAreActe
        '
        Me.chkAreActe.AutoSize = True
        Me.chkAreActe.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAreActe.Checked = True
        Me.chkAreActe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAreActe.Location = New System.Drawing.Point(8, 63)
        Me.chkAreActe.Name = "chkAreActe"
        Me.chkAreActe.Size = New System.Drawing.Size(165, 17)
        Me.chkAreActe.TabIndex = 1
        Me.chkAreActe.Text = "Are acte                                 "
        Me.chkAreActe.UseVisualStyleBackColor = True
        '
        'txtSupActe
        '
        Me.txtSupActe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSupActe.Location = New System.Drawing.Point(159, 113)
        Me.txtSupActe.MaxLength = 20
        Me.txtSupActe.Name = "txtSupActe"
        Me.txtSupActe.Size = New System.Drawing.Size(149, 20)
        Me.txtSupActe.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Suprafata din acte"
        '
        'txtTopoNo
        '
        Me.txtTopoNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTopoNo.Location = New System.Drawing.Point(159, 38)
        Me.txtTopoNo.MaxLength = 200
        Me.txtTopoNo.Name = "txtTopoNo"
        Me.txtTopoNo.Size = New System.Drawing.Size(149, 20)
        Me.txtTopoNo.TabIndex = 1
        '
        'lblTopoNo
        '
        Me.lblTopoNo.AutoSize = True
        Me.lblTopoNo.Location = New System.Drawing.Point(9, 41)
        Me.lblTopoNo.Name = "lblTopoNo"
        Me.lblTopoNo.Size = New System.Drawing.Size(72, 13)
        Me.lblTopoNo.TabIndex = 35
        Me.lblTopoNo.Text = "Nr Topografic"
        '
        'txtUIInscrise
        '
        Me.txtUIInscrise.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUIInscrise.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtUIInscrise.Enabled = False
        Me.txtUIInscrise.Location = New System.Drawing.Point(159, 271)
        Me.txtUIInscrise.MaxLength = 3
        Me.txtUIInscrise.Name = "txtUIInscrise"
        Me.txtUIInscrise.Size = New System.Drawing.Size(149, 20)
        Me.txtUIInscrise.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 274)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Nr. UI inscrise"
        '
        'frmCladire
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(319, 554)
        Me.Controls.Add(Me.txtUIInscrise)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTopoNo)
        Me.Controls.Add(Me.lblTopoNo)
        Me.Controls.Add(Me.txtSupActe)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkAreActe)
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.grpAddress)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.txtTaxValue)
        Me.Controls.Add(Me.lblTaxValue)
        Me.Controls.Add(Me.txtIUNo)
        Me.Controls.Add(Me.lblIUNo)
        Me.Controls.Add(Me.txtLevelsNo)
        Me.Controls.Add(Me.lblLevelsNo)
        Me.Controls.Add(Me.cmbDestCode)
        Me.Controls.Add(Me.lblDestCode)
        Me.Controls.Add(Me.txtTotalArea)
        Me.Controls.Add(Me.lblTotalArea)
        Me.Controls.Add(Me.txtMeasuredArea)
        Me.Controls.Add(Me.lblMeasuredArea)
        Me.Controls.Add(Me.txtBuildNo)
        Me.Controls.Add(Me.lblBuildNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCladire"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Introducere/editare constructii"
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.grpAddress.ResumeLayout(False)
        Me.grpAddress.PerformLayout()
        Me.grpNotes.ResumeLayout(False)
        Me.grpNotes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBuildNo As System.Windows.Forms.TextBox
    Friend WithEvents lblBuildNo As System.Windows.Forms.Label
    Friend WithEvents txtMeasuredArea As System.Windows.Forms.TextBox
    Friend WithEvents lblMeasuredArea As System.Windows.Forms.Label
    Friend WithEvents txtTotalArea As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalArea As System.Windows.Forms.Label
    Friend WithEvents lblDestCode As System.Windows.Forms.Label
    Friend WithEvents cmbDestCode As System.Windows.Forms.ComboBox
    Friend WithEvents txtLevelsNo As System.Windows.Forms.TextBox
    Friend WithEvents lblLevelsNo As System.Windows.Forms.Label
    Friend WithEvents txtIUNo As System.Windows.Forms.TextBox
    Friend WithEvents lblIUNo As System.Windows.Forms.Label
    Friend WithEvents txtTaxValue As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxValue As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents grpAddress As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBuildAddress As System.Windows.Forms.Button
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents grpNotes As System.Windows.Forms.GroupBox
    Friend WithEvents chkAreActe As System.Windows.Forms.CheckBox
    Friend WithEvents txtSupActe As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTopoNo As System.Windows.Forms.TextBox
    Friend WithEvents lblTopoNo As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents txtUIInscrise As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
