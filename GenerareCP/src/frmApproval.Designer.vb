<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApproval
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApproval))
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.txtTechPurpose = New System.Windows.Forms.TextBox
        Me.lblTechPurpose = New System.Windows.Forms.Label
        Me.txtTechName = New System.Windows.Forms.TextBox
        Me.lblTechName = New System.Windows.Forms.Label
        Me.txtTechBeneficiary = New System.Windows.Forms.TextBox
        Me.lblTechBeneficiary = New System.Windows.Forms.Label
        Me.txtTechExecutant = New System.Windows.Forms.TextBox
        Me.lblTechExecutant = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTechApprovalNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbTechIssuedBy = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtTechApprovalDate = New System.Windows.Forms.MaskedTextBox
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.cmdCancel)
        Me.Panel3.Controls.Add(Me.cmdOk)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 267)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(367, 59)
        Me.Panel3.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Campurile ingrosate sunt obligatorii!"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(290, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Renunta"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(219, 8)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'txtTechPurpose
        '
        Me.txtTechPurpose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechPurpose.BackColor = System.Drawing.SystemColors.Window
        Me.txtTechPurpose.Location = New System.Drawing.Point(89, 140)
        Me.txtTechPurpose.MaxLength = 512
        Me.txtTechPurpose.Multiline = True
        Me.txtTechPurpose.Name = "txtTechPurpose"
        Me.txtTechPurpose.Size = New System.Drawing.Size(257, 59)
        Me.txtTechPurpose.TabIndex = 6
        '
        'lblTechPurpose
        '
        Me.lblTechPurpose.AutoSize = True
        Me.lblTechPurpose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTechPurpose.Location = New System.Drawing.Point(8, 143)
        Me.lblTechPurpose.Name = "lblTechPurpose"
        Me.lblTechPurpose.Size = New System.Drawing.Size(44, 13)
        Me.lblTechPurpose.TabIndex = 12
        Me.lblTechPurpose.Text = "Obiect"
        '
        'txtTechName
        '
        Me.txtTechName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechName.BackColor = System.Drawing.SystemColors.Window
        Me.txtTechName.Location = New System.Drawing.Point(89, 114)
        Me.txtTechName.MaxLength = 512
        Me.txtTechName.Name = "txtTechName"
        Me.txtTechName.Size = New System.Drawing.Size(257, 20)
        Me.txtTechName.TabIndex = 5
        '
        'lblTechName
        '
        Me.lblTechName.AutoSize = True
        Me.lblTechName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTechName.Location = New System.Drawing.Point(8, 117)
        Me.lblTechName.Name = "lblTechName"
        Me.lblTechName.Size = New System.Drawing.Size(60, 13)
        Me.lblTechName.TabIndex = 9
        Me.lblTechName.Text = "Denumire"
        '
        'txtTechBeneficiary
        '
        Me.txtTechBeneficiary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechBeneficiary.BackColor = System.Drawing.SystemColors.Window
        Me.txtTechBeneficiary.Location = New System.Drawing.Point(89, 88)
        Me.txtTechBeneficiary.MaxLength = 512
        Me.txtTechBeneficiary.Name = "txtTechBeneficiary"
        Me.txtTechBeneficiary.Size = New System.Drawing.Size(257, 20)
        Me.txtTechBeneficiary.TabIndex = 4
        '
        'lblTechBeneficiary
        '
        Me.lblTechBeneficiary.AutoSize = True
        Me.lblTechBeneficiary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTechBeneficiary.Location = New System.Drawing.Point(8, 91)
        Me.lblTechBeneficiary.Name = "lblTechBeneficiary"
        Me.lblTechBeneficiary.Size = New System.Drawing.Size(64, 13)
        Me.lblTechBeneficiary.TabIndex = 8
        Me.lblTechBeneficiary.Text = "Beneficiar"
        '
        'txtTechExecutant
        '
        Me.txtTechExecutant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechExecutant.BackColor = System.Drawing.SystemColors.Window
        Me.txtTechExecutant.Location = New System.Drawing.Point(89, 62)
        Me.txtTechExecutant.MaxLength = 512
        Me.txtTechExecutant.Name = "txtTechExecutant"
        Me.txtTechExecutant.Size = New System.Drawing.Size(257, 20)
        Me.txtTechExecutant.TabIndex = 3
        '
        'lblTechExecutant
        '
        Me.lblTechExecutant.AutoSize = True
        Me.lblTechExecutant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTechExecutant.Location = New System.Drawing.Point(8, 65)
        Me.lblTechExecutant.Name = "lblTechExecutant"
        Me.lblTechExecutant.Size = New System.Drawing.Size(64, 13)
        Me.lblTechExecutant.TabIndex = 7
        Me.lblTechExecutant.Text = "Executant"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(181, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Data Aviz"
        '
        'txtTechApprovalNo
        '
        Me.txtTechApprovalNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTechApprovalNo.Location = New System.Drawing.Point(89, 12)
        Me.txtTechApprovalNo.Name = "txtTechApprovalNo"
        Me.txtTechApprovalNo.Size = New System.Drawing.Size(86, 20)
        Me.txtTechApprovalNo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Numar Aviz"
        '
        'cmbTechIssuedBy
        '
        Me.cmbTechIssuedBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTechIssuedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTechIssuedBy.DropDownWidth = 500
        Me.cmbTechIssuedBy.FormattingEnabled = True
        Me.cmbTechIssuedBy.Location = New System.Drawing.Point(89, 35)
        Me.cmbTechIssuedBy.Name = "cmbTechIssuedBy"
        Me.cmbTechIssuedBy.Size = New System.Drawing.Size(257, 21)
        Me.cmbTechIssuedBy.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Emis de"
        '
        'dtTechApprovalDate
        '
        Me.dtTechApprovalDate.Location = New System.Drawing.Point(249, 12)
        Me.dtTechApprovalDate.Mask = "00.00.0000"
        Me.dtTechApprovalDate.Name = "dtTechApprovalDate"
        Me.dtTechApprovalDate.Size = New System.Drawing.Size(97, 20)
        Me.dtTechApprovalDate.TabIndex = 1
        '
        'frmApproval
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 326)
        Me.Controls.Add(Me.dtTechApprovalDate)
        Me.Controls.Add(Me.cmbTechIssuedBy)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTechApprovalNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTechPurpose)
        Me.Controls.Add(Me.lblTechPurpose)
        Me.Controls.Add(Me.txtTechName)
        Me.Controls.Add(Me.lblTechName)
        Me.Controls.Add(Me.txtTechBeneficiary)
        Me.Controls.Add(Me.lblTechBeneficiary)
        Me.Controls.Add(Me.txtTechExecutant)
        Me.Controls.Add(Me.lblTechExecutant)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApproval"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Introducere/Editare Receptie Tehnica"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTechPurpose As System.Windows.Forms.TextBox
    Friend WithEvents lblTechPurpose As System.Windows.Forms.Label
    Friend WithEvents txtTechName As System.Windows.Forms.TextBox
    Friend WithEvents lblTechName As System.Windows.Forms.Label
    Friend WithEvents txtTechBeneficiary As System.Windows.Forms.TextBox
    Friend WithEvents lblTechBeneficiary As System.Windows.Forms.Label
    Friend WithEvents txtTechExecutant As System.Windows.Forms.TextBox
    Friend WithEvents lblTechExecutant As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTechApprovalNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTechIssuedBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtTechApprovalDate As System.Windows.Forms.MaskedTextBox
End Class
