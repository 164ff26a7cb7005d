<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPerson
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPerson))
        Me.grpPersonType = New System.Windows.Forms.GroupBox
        Me.rdStatulRoman = New System.Windows.Forms.RadioButton
        Me.rdPhysicalPerson = New System.Windows.Forms.RadioButton
        Me.rdJuridicalPerson = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.grpPersonDetails = New System.Windows.Forms.GroupBox
        Me.grpIdentity = New System.Windows.Forms.GroupBox
        Me.cmbCardType = New System.Windows.Forms.ComboBox
        Me.lblCardType = New System.Windows.Forms.Label
        Me.lblCardSerialNo = New System.Windows.Forms.Label
        Me.txtCardNumber = New System.Windows.Forms.TextBox
        Me.lblCardNumber = New System.Windows.Forms.Label
        Me.txtCardSerialNo = New System.Windows.Forms.TextBox
        Me.cmbCitizenShip = New System.Windows.Forms.ComboBox
        Me.lblCitizenShip = New System.Windows.Forms.Label
        Me.txtPreviousName = New System.Windows.Forms.TextBox
        Me.lblPreviousName = New System.Windows.Forms.Label
        Me.txtInitial = New System.Windows.Forms.TextBox
        Me.lblInitial = New System.Windows.Forms.Label
        Me.grpPersonAddress = New System.Windows.Forms.GroupBox
        Me.txtComposedAddress = New System.Windows.Forms.TextBox
        Me.cmdAddress = New System.Windows.Forms.Button
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtIDCODE = New System.Windows.Forms.TextBox
        Me.lblCNP = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.grpPersonType.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grpPersonDetails.SuspendLayout()
        Me.grpIdentity.SuspendLayout()
        Me.grpPersonAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPersonType
        '
        Me.grpPersonType.Controls.Add(Me.rdStatulRoman)
        Me.grpPersonType.Controls.Add(Me.rdPhysicalPerson)
        Me.grpPersonType.Controls.Add(Me.rdJuridicalPerson)
        Me.grpPersonType.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpPersonType.Location = New System.Drawing.Point(0, 0)
        Me.grpPersonType.Name = "grpPersonType"
        Me.grpPersonType.Size = New System.Drawing.Size(455, 77)
        Me.grpPersonType.TabIndex = 0
        Me.grpPersonType.TabStop = False
        Me.grpPersonType.Text = "Tip Persoana"
        '
        'rdStatulRoman
        '
        Me.rdStatulRoman.AutoSize = True
        Me.rdStatulRoman.Location = New System.Drawing.Point(22, 52)
        Me.rdStatulRoman.Name = "rdStatulRoman"
        Me.rdStatulRoman.Size = New System.Drawing.Size(106, 17)
        Me.rdStatulRoman.TabIndex = 3
        Me.rdStatulRoman.TabStop = True
        Me.rdStatulRoman.Text = "Institutiile Statului"
        Me.rdStatulRoman.UseVisualStyleBackColor = True
        '
        'rdPhysicalPerson
        '
        Me.rdPhysicalPerson.AutoSize = True
        Me.rdPhysicalPerson.Checked = True
        Me.rdPhysicalPerson.Location = New System.Drawing.Point(22, 14)
        Me.rdPhysicalPerson.Name = "rdPhysicalPerson"
        Me.rdPhysicalPerson.Size = New System.Drawing.Size(100, 17)
        Me.rdPhysicalPerson.TabIndex = 1
        Me.rdPhysicalPerson.TabStop = True
        Me.rdPhysicalPerson.Text = "Persoana Fizica"
        Me.rdPhysicalPerson.UseVisualStyleBackColor = True
        '
        'rdJuridicalPerson
        '
        Me.rdJuridicalPerson.AutoSize = True
        Me.rdJuridicalPerson.Location = New System.Drawing.Point(22, 33)
        Me.rdJuridicalPerson.Name = "rdJuridicalPerson"
        Me.rdJuridicalPerson.Size = New System.Drawing.Size(109, 17)
        Me.rdJuridicalPerson.TabIndex = 2
        Me.rdJuridicalPerson.Text = "Persoana Juridica"
        Me.rdJuridicalPerson.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.cmdCancel)
        Me.Panel3.Controls.Add(Me.cmdOk)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 426)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(455, 46)
        Me.Panel3.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Campurile ingrosate sunt obligatorii!"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(378, 9)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Text = "Renunta"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(304, 9)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 18
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'grpPersonDetails
        '
        Me.grpPersonDetails.Controls.Add(Me.grpIdentity)
        Me.grpPersonDetails.Controls.Add(Me.cmbCitizenShip)
        Me.grpPersonDetails.Controls.Add(Me.lblCitizenShip)
        Me.grpPersonDetails.Controls.Add(Me.txtPreviousName)
        Me.grpPersonDetails.Controls.Add(Me.lblPreviousName)
        Me.grpPersonDetails.Controls.Add(Me.txtInitial)
        Me.grpPersonDetails.Controls.Add(Me.lblInitial)
        Me.grpPersonDetails.Controls.Add(Me.grpPersonAddress)
        Me.grpPersonDetails.Controls.Add(Me.txtEmail)
        Me.grpPersonDetails.Controls.Add(Me.lblEmail)
        Me.grpPersonDetails.Controls.Add(Me.txtPhone)
        Me.grpPersonDetails.Controls.Add(Me.lblPhone)
        Me.grpPersonDetails.Controls.Add(Me.txtIDCODE)
        Me.grpPersonDetails.Controls.Add(Me.lblCNP)
        Me.grpPersonDetails.Controls.Add(Me.txtLastName)
        Me.grpPersonDetails.Controls.Add(Me.lblLastName)
        Me.grpPersonDetails.Controls.Add(Me.txtFirstName)
        Me.grpPersonDetails.Controls.Add(Me.lblFirstName)
        Me.grpPersonDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpPersonDetails.Location = New System.Drawing.Point(0, 77)
        Me.grpPersonDetails.Name = "grpPersonDetails"
        Me.grpPersonDetails.Size = New System.Drawing.Size(455, 349)
        Me.grpPersonDetails.TabIndex = 4
        Me.grpPersonDetails.TabStop = False
        Me.grpPersonDetails.Text = "Date persoana"
        '
        'grpIdentity
        '
        Me.grpIdentity.Controls.Add(Me.cmbCardType)
        Me.grpIdentity.Controls.Add(Me.lblCardType)
        Me.grpIdentity.Controls.Add(Me.lblCardSerialNo)
        Me.grpIdentity.Controls.Add(Me.txtCardNumber)
        Me.grpIdentity.Controls.Add(Me.lblCardNumber)
        Me.grpIdentity.Controls.Add(Me.txtCardSerialNo)
        Me.grpIdentity.Location = New System.Drawing.Point(0, 119)
        Me.grpIdentity.Name = "grpIdentity"
        Me.grpIdentity.Size = New System.Drawing.Size(455, 52)
        Me.grpIdentity.TabIndex = 11
        Me.grpIdentity.TabStop = False
        Me.grpIdentity.Text = "Act de identitate"
        '
        'cmbCardType
        '
        Me.cmbCardType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCardType.DropDownWidth = 160
        Me.cmbCardType.FormattingEnabled = True
        Me.cmbCardType.Location = New System.Drawing.Point(40, 16)
        Me.cmbCardType.Name = "cmbCardType"
        Me.cmbCardType.Size = New System.Drawing.Size(90, 21)
        Me.cmbCardType.Sorted = True
        Me.cmbCardType.TabIndex = 12
        '
        'lblCardType
        '
        Me.lblCardType.AutoSize = True
        Me.lblCardType.Location = New System.Drawing.Point(12, 19)
        Me.lblCardType.Name = "lblCardType"
        Me.lblCardType.Size = New System.Drawing.Size(22, 13)
        Me.lblCardType.TabIndex = 26
        Me.lblCardType.Text = "Tip"
        '
        'lblCardSerialNo
        '
        Me.lblCardSerialNo.AutoSize = True
        Me.lblCardSerialNo.Location = New System.Drawing.Point(140, 20)
        Me.lblCardSerialNo.Name = "lblCardSerialNo"
        Me.lblCardSerialNo.Size = New System.Drawing.Size(31, 13)
        Me.lblCardSerialNo.TabIndex = 10
        Me.lblCardSerialNo.Text = "Serie"
        '
        'txtCardNumber
        '
        Me.txtCardNumber.Location = New System.Drawing.Point(304, 17)
        Me.txtCardNumber.MaxLength = 6
        Me.txtCardNumber.Name = "txtCardNumber"
        Me.txtCardNumber.Size = New System.Drawing.Size(136, 20)
        Me.txtCardNumber.TabIndex = 14
        '
        'lblCardNumber
        '
        Me.lblCardNumber.AutoSize = True
        Me.lblCardNumber.Location = New System.Drawing.Point(251, 19)
        Me.lblCardNumber.Name = "lblCardNumber"
        Me.lblCardNumber.Size = New System.Drawing.Size(38, 13)
        Me.lblCardNumber.TabIndex = 8
        Me.lblCardNumber.Text = "Numar"
        '
        'txtCardSerialNo
        '
        Me.txtCardSerialNo.Location = New System.Drawing.Point(177, 17)
        Me.txtCardSerialNo.MaxLength = 2
        Me.txtCardSerialNo.Name = "txtCardSerialNo"
        Me.txtCardSerialNo.Size = New System.Drawing.Size(53, 20)
        Me.txtCardSerialNo.TabIndex = 13
        '
        'cmbCitizenShip
        '
        Me.cmbCitizenShip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCitizenShip.DropDownWidth = 200
        Me.cmbCitizenShip.FormattingEnabled = True
        Me.cmbCitizenShip.Location = New System.Drawing.Point(301, 82)
        Me.cmbCitizenShip.Name = "cmbCitizenShip"
        Me.cmbCitizenShip.Size = New System.Drawing.Size(139, 21)
        Me.cmbCitizenShip.Sorted = True
        Me.cmbCitizenShip.TabIndex = 10
        '
        'lblCitizenShip
        '
        Me.lblCitizenShip.AutoSize = True
        Me.lblCitizenShip.Location = New System.Drawing.Point(243, 85)
        Me.lblCitizenShip.Name = "lblCitizenShip"
        Me.lblCitizenShip.Size = New System.Drawing.Size(52, 13)
        Me.lblCitizenShip.TabIndex = 24
        Me.lblCitizenShip.Text = "Cetatenie"
        '
        'txtPreviousName
        '
        Me.txtPreviousName.Location = New System.Drawing.Point(301, 56)
        Me.txtPreviousName.Name = "txtPreviousName"
        Me.txtPreviousName.Size = New System.Drawing.Size(139, 20)
        Me.txtPreviousName.TabIndex = 8
        '
        'lblPreviousName
        '
        Me.lblPreviousName.AutoSize = True
        Me.lblPreviousName.Location = New System.Drawing.Point(222, 59)
        Me.lblPreviousName.Name = "lblPreviousName"
        Me.lblPreviousName.Size = New System.Drawing.Size(73, 13)
        Me.lblPreviousName.TabIndex = 21
        Me.lblPreviousName.Text = "Nume anterior"
        '
        'txtInitial
        '
        Me.txtInitial.Location = New System.Drawing.Point(91, 56)
        Me.txtInitial.Name = "txtInitial"
        Me.txtInitial.Size = New System.Drawing.Size(92, 20)
        Me.txtInitial.TabIndex = 7
        '
        'lblInitial
        '
        Me.lblInitial.AutoSize = True
        Me.lblInitial.Location = New System.Drawing.Point(12, 59)
        Me.lblInitial.Name = "lblInitial"
        Me.lblInitial.Size = New System.Drawing.Size(68, 13)
        Me.lblInitial.TabIndex = 20
        Me.lblInitial.Text = "Initiala tatalui"
        '
        'grpPersonAddress
        '
        Me.grpPersonAddress.Controls.Add(Me.txtComposedAddress)
        Me.grpPersonAddress.Controls.Add(Me.cmdAddress)
        Me.grpPersonAddress.Location = New System.Drawing.Point(0, 210)
        Me.grpPersonAddress.Name = "grpPersonAddress"
        Me.grpPersonAddress.Size = New System.Drawing.Size(455, 136)
        Me.grpPersonAddress.TabIndex = 19
        Me.grpPersonAddress.TabStop = False
        Me.grpPersonAddress.Text = "Adresa"
        '
        'txtComposedAddress
        '
        Me.txtComposedAddress.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtComposedAddress.Location = New System.Drawing.Point(6, 19)
        Me.txtComposedAddress.Multiline = True
        Me.txtComposedAddress.Name = "txtComposedAddress"
        Me.txtComposedAddress.ReadOnly = True
        Me.txtComposedAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtComposedAddress.Size = New System.Drawing.Size(431, 67)
        Me.txtComposedAddress.TabIndex = 14
        '
        'cmdAddress
        '
        Me.cmdAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddress.Location = New System.Drawing.Point(301, 92)
        Me.cmdAddress.Name = "cmdAddress"
        Me.cmdAddress.Size = New System.Drawing.Size(142, 22)
        Me.cmdAddress.TabIndex = 17
        Me.cmdAddress.Text = "Adauga/Modifica Domiciliu"
        Me.cmdAddress.UseVisualStyleBackColor = True
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(304, 184)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(139, 20)
        Me.txtEmail.TabIndex = 16
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(251, 187)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(35, 13)
        Me.lblEmail.TabIndex = 15
        Me.lblEmail.Text = "E-mail"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(82, 184)
        Me.txtPhone.MaxLength = 10
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(139, 20)
        Me.txtPhone.TabIndex = 15
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(12, 187)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(43, 13)
        Me.lblPhone.TabIndex = 13
        Me.lblPhone.Text = "Telefon"
        '
        'txtIDCODE
        '
        Me.txtIDCODE.Location = New System.Drawing.Point(91, 82)
        Me.txtIDCODE.MaxLength = 13
        Me.txtIDCODE.Name = "txtIDCODE"
        Me.txtIDCODE.Size = New System.Drawing.Size(139, 20)
        Me.txtIDCODE.TabIndex = 9
        '
        'lblCNP
        '
        Me.lblCNP.AutoSize = True
        Me.lblCNP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCNP.Location = New System.Drawing.Point(12, 85)
        Me.lblCNP.Name = "lblCNP"
        Me.lblCNP.Size = New System.Drawing.Size(32, 13)
        Me.lblCNP.TabIndex = 4
        Me.lblCNP.Text = "CNP"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(301, 30)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(139, 20)
        Me.txtLastName.TabIndex = 6
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(246, 33)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(56, 13)
        Me.lblLastName.TabIndex = 2
        Me.lblLastName.Text = "Prenume"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(91, 30)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(139, 20)
        Me.txtFirstName.TabIndex = 5
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(12, 33)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(39, 13)
        Me.lblFirstName.TabIndex = 0
        Me.lblFirstName.Text = "Nume"
        '
        'frmPerson
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 472)
        Me.Controls.Add(Me.grpPersonDetails)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.grpPersonType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPerson"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Introducere/Editare Titular/Persoana"
        Me.grpPersonType.ResumeLayout(False)
        Me.grpPersonType.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grpPersonDetails.ResumeLayout(False)
        Me.grpPersonDetails.PerformLayout()
        Me.grpIdentity.ResumeLayout(False)
        Me.grpIdentity.PerformLayout()
        Me.grpPersonAddress.ResumeLayout(False)
        Me.grpPersonAddress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPersonType As System.Windows.Forms.GroupBox
    Friend WithEvents rdPhysicalPerson As System.Windows.Forms.RadioButton
    Friend WithEvents rdJuridicalPerson As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents grpPersonDetails As System.Windows.Forms.GroupBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtCardSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents txtIDCODE As System.Windows.Forms.TextBox
    Friend WithEvents lblCNP As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblCardSerialNo As System.Windows.Forms.Label
    Friend WithEvents txtCardNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCardNumber As System.Windows.Forms.Label
    Friend WithEvents grpPersonAddress As System.Windows.Forms.GroupBox
    Friend WithEvents txtComposedAddress As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddress As System.Windows.Forms.Button
    Friend WithEvents txtPreviousName As System.Windows.Forms.TextBox
    Friend WithEvents lblPreviousName As System.Windows.Forms.Label
    Friend WithEvents txtInitial As System.Windows.Forms.TextBox
    Friend WithEvents lblInitial As System.Windows.Forms.Label
    Friend WithEvents cmbCitizenShip As System.Windows.Forms.ComboBox
    Friend WithEvents lblCitizenShip As System.Windows.Forms.Label
    Friend WithEvents grpIdentity As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCardType As System.Windows.Forms.ComboBox
    Friend WithEvents lblCardType As System.Windows.Forms.Label
    Friend WithEvents rdStatulRoman As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
