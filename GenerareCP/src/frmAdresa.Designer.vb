<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdresa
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.cmbCounty = New System.Windows.Forms.ComboBox()
        Me.lblAdministrativeUnit = New System.Windows.Forms.Label()
        Me.cmbAdministrativeUnit = New System.Windows.Forms.ComboBox()
        Me.lblLocality = New System.Windows.Forms.Label()
        Me.cmbLocality = New System.Windows.Forms.ComboBox()
        Me.chkIntravilan = New System.Windows.Forms.CheckBox()
        Me.lblDistrict = New System.Windows.Forms.Label()
        Me.cmbDistrictType = New System.Windows.Forms.ComboBox()
        Me.txtDistrictName = New System.Windows.Forms.TextBox()
        Me.lblStreet = New System.Windows.Forms.Label()
        Me.cmbStreetType = New System.Windows.Forms.ComboBox()
        Me.txtStreetName = New System.Windows.Forms.TextBox()
        Me.lblPostalNumber = New System.Windows.Forms.Label()
        Me.txtPostalNumber = New System.Windows.Forms.TextBox()
        Me.lblZipCode = New System.Windows.Forms.Label()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.lblBlock = New System.Windows.Forms.Label()
        Me.txtBlock = New System.Windows.Forms.TextBox()
        Me.lblEntry = New System.Windows.Forms.Label()
        Me.txtEntry = New System.Windows.Forms.TextBox()
        Me.lblFloor = New System.Windows.Forms.Label()
        Me.txtFloor = New System.Windows.Forms.TextBox()
        Me.lblApNo = New System.Windows.Forms.Label()
        Me.txtApNo = New System.Windows.Forms.TextBox()
        Me.lblSection = New System.Windows.Forms.Label()
        Me.txtSection = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(12, 15)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.TabIndex = 0
        Me.lblCounty.Text = "Judet"
        '
        'cmbCounty
        '
        Me.cmbCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCounty.FormattingEnabled = True
        Me.cmbCounty.Location = New System.Drawing.Point(125, 12)
        Me.cmbCounty.Name = "cmbCounty"
        Me.cmbCounty.Size = New System.Drawing.Size(275, 21)
        Me.cmbCounty.TabIndex = 1
        '
        'lblAdministrativeUnit
        '
        Me.lblAdministrativeUnit.AutoSize = True
        Me.lblAdministrativeUnit.Location = New System.Drawing.Point(12, 42)
        Me.lblAdministrativeUnit.Name = "lblAdministrativeUnit"
        Me.lblAdministrativeUnit.TabIndex = 2
        Me.lblAdministrativeUnit.Text = "Unitate administrativa"
        '
        'cmbAdministrativeUnit
        '
        Me.cmbAdministrativeUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdministrativeUnit.FormattingEnabled = True
        Me.cmbAdministrativeUnit.Location = New System.Drawing.Point(125, 39)
        Me.cmbAdministrativeUnit.Name = "cmbAdministrativeUnit"
        Me.cmbAdministrativeUnit.Size = New System.Drawing.Size(275, 21)
        Me.cmbAdministrativeUnit.TabIndex = 3
        '
        'lblLocality
        '
        Me.lblLocality.AutoSize = True
        Me.lblLocality.Location = New System.Drawing.Point(12, 69)
        Me.lblLocality.Name = "lblLocality"
        Me.lblLocality.TabIndex = 4
        Me.lblLocality.Text = "Localitate"
        '
        'cmbLocality
        '
        Me.cmbLocality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocality.FormattingEnabled = True
        Me.cmbLocality.Location = New System.Drawing.Point(125, 66)
        Me.cmbLocality.Name = "cmbLocality"
        Me.cmbLocality.Size = New System.Drawing.Size(275, 21)
        Me.cmbLocality.TabIndex = 5
        '
        'chkIntravilan
        '
        Me.chkIntravilan.AutoSize = True
        Me.chkIntravilan.Location = New System.Drawing.Point(125, 93)
        Me.chkIntravilan.Name = "chkIntravilan"
        Me.chkIntravilan.TabIndex = 6
        Me.chkIntravilan.Text = "Intravilan"
        Me.chkIntravilan.UseVisualStyleBackColor = True
        '
        'lblDistrict
        '
        Me.lblDistrict.AutoSize = True
        Me.lblDistrict.Location = New System.Drawing.Point(12, 123)
        Me.lblDistrict.Name = "lblDistrict"
        Me.lblDistrict.TabIndex = 7
        Me.lblDistrict.Text = "Cartier (tip, nume)"
        '
        'cmbDistrictType
        '
        Me.cmbDistrictType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrictType.FormattingEnabled = True
        Me.cmbDistrictType.Location = New System.Drawing.Point(125, 120)
        Me.cmbDistrictType.Name = "cmbDistrictType"
        Me.cmbDistrictType.Size = New System.Drawing.Size(100, 21)
        Me.cmbDistrictType.TabIndex = 8
        '
        'txtDistrictName
        '
        Me.txtDistrictName.Location = New System.Drawing.Point(230, 120)
        Me.txtDistrictName.Name = "txtDistrictName"
        Me.txtDistrictName.Size = New System.Drawing.Size(170, 20)
        Me.txtDistrictName.TabIndex = 9
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Location = New System.Drawing.Point(12, 150)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.TabIndex = 10
        Me.lblStreet.Text = "Strada (tip, nume)"
        '
        'cmbStreetType
        '
        Me.cmbStreetType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStreetType.FormattingEnabled = True
        Me.cmbStreetType.Location = New System.Drawing.Point(125, 147)
        Me.cmbStreetType.Name = "cmbStreetType"
        Me.cmbStreetType.Size = New System.Drawing.Size(100, 21)
        Me.cmbStreetType.TabIndex = 11
        '
        'txtStreetName
        '
        Me.txtStreetName.Location = New System.Drawing.Point(230, 147)
        Me.txtStreetName.Name = "txtStreetName"
        Me.txtStreetName.Size = New System.Drawing.Size(170, 20)
        Me.txtStreetName.TabIndex = 12
        '
        'lblPostalNumber
        '
        Me.lblPostalNumber.AutoSize = True
        Me.lblPostalNumber.Location = New System.Drawing.Point(12, 177)
        Me.lblPostalNumber.Name = "lblPostalNumber"
        Me.lblPostalNumber.TabIndex = 13
        Me.lblPostalNumber.Text = "Numar"
        '
        'txtPostalNumber
        '
        Me.txtPostalNumber.Location = New System.Drawing.Point(125, 174)
        Me.txtPostalNumber.Name = "txtPostalNumber"
        Me.txtPostalNumber.Size = New System.Drawing.Size(80, 20)
        Me.txtPostalNumber.TabIndex = 14
        '
        'lblZipCode
        '
        Me.lblZipCode.AutoSize = True
        Me.lblZipCode.Location = New System.Drawing.Point(220, 177)
        Me.lblZipCode.Name = "lblZipCode"
        Me.lblZipCode.TabIndex = 15
        Me.lblZipCode.Text = "Cod postal"
        '
        'txtZipCode
        '
        Me.txtZipCode.Location = New System.Drawing.Point(300, 174)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(100, 20)
        Me.txtZipCode.TabIndex = 16
        '
        'lblBlock
        '
        Me.lblBlock.AutoSize = True
        Me.lblBlock.Location = New System.Drawing.Point(12, 204)
        Me.lblBlock.Name = "lblBlock"
        Me.lblBlock.TabIndex = 17
        Me.lblBlock.Text = "Bloc"
        '
        'txtBlock
        '
        Me.txtBlock.Location = New System.Drawing.Point(125, 201)
        Me.txtBlock.Name = "txtBlock"
        Me.txtBlock.Size = New System.Drawing.Size(80, 20)
        Me.txtBlock.TabIndex = 18
        '
        'lblEntry
        '
        Me.lblEntry.AutoSize = True
        Me.lblEntry.Location = New System.Drawing.Point(220, 204)
        Me.lblEntry.Name = "lblEntry"
        Me.lblEntry.TabIndex = 19
        Me.lblEntry.Text = "Scara"
        '
        'txtEntry
        '
        Me.txtEntry.Location = New System.Drawing.Point(300, 201)
        Me.txtEntry.Name = "txtEntry"
        Me.txtEntry.Size = New System.Drawing.Size(100, 20)
        Me.txtEntry.TabIndex = 20
        '
        'lblFloor
        '
        Me.lblFloor.AutoSize = True
        Me.lblFloor.Location = New System.Drawing.Point(12, 231)
        Me.lblFloor.Name = "lblFloor"
        Me.lblFloor.TabIndex = 21
        Me.lblFloor.Text = "Etaj"
        '
        'txtFloor
        '
        Me.txtFloor.Location = New System.Drawing.Point(125, 228)
        Me.txtFloor.Name = "txtFloor"
        Me.txtFloor.Size = New System.Drawing.Size(80, 20)
        Me.txtFloor.TabIndex = 22
        '
        'lblApNo
        '
        Me.lblApNo.AutoSize = True
        Me.lblApNo.Location = New System.Drawing.Point(220, 231)
        Me.lblApNo.Name = "lblApNo"
        Me.lblApNo.TabIndex = 23
        Me.lblApNo.Text = "Apartament"
        '
        'txtApNo
        '
        Me.txtApNo.Location = New System.Drawing.Point(300, 228)
        Me.txtApNo.Name = "txtApNo"
        Me.txtApNo.Size = New System.Drawing.Size(100, 20)
        Me.txtApNo.TabIndex = 24
        '
        'lblSection
        '
        Me.lblSection.AutoSize = True
        Me.lblSection.Location = New System.Drawing.Point(12, 258)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.TabIndex = 25
        Me.lblSection.Text = "Tronson"
        '
        'txtSection
        '
        Me.txtSection.Location = New System.Drawing.Point(125, 255)
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(80, 20)
        Me.txtSection.TabIndex = 26
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(12, 285)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TabIndex = 27
        Me.lblDescription.Text = "Descriere"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(125, 282)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(275, 40)
        Me.txtDescription.TabIndex = 28
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdCancel)
        Me.Panel3.Controls.Add(Me.cmdOk)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 332)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(412, 46)
        Me.Panel3.TabIndex = 29
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(261, 9)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(335, 9)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Renunta"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmAdresa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(412, 378)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.cmbCounty)
        Me.Controls.Add(Me.lblAdministrativeUnit)
        Me.Controls.Add(Me.cmbAdministrativeUnit)
        Me.Controls.Add(Me.lblLocality)
        Me.Controls.Add(Me.cmbLocality)
        Me.Controls.Add(Me.chkIntravilan)
        Me.Controls.Add(Me.lblDistrict)
        Me.Controls.Add(Me.cmbDistrictType)
        Me.Controls.Add(Me.txtDistrictName)
        Me.Controls.Add(Me.lblStreet)
        Me.Controls.Add(Me.cmbStreetType)
        Me.Controls.Add(Me.txtStreetName)
        Me.Controls.Add(Me.lblPostalNumber)
        Me.Controls.Add(Me.txtPostalNumber)
        Me.Controls.Add(Me.lblZipCode)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.lblBlock)
        Me.Controls.Add(Me.txtBlock)
        Me.Controls.Add(Me.lblEntry)
        Me.Controls.Add(Me.txtEntry)
        Me.Controls.Add(Me.lblFloor)
        Me.Controls.Add(Me.txtFloor)
        Me.Controls.Add(Me.lblApNo)
        Me.Controls.Add(Me.txtApNo)
        Me.Controls.Add(Me.lblSection)
        Me.Controls.Add(Me.txtSection)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdresa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adauga/Editeaza adresa"
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents cmbCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdministrativeUnit As System.Windows.Forms.Label
    Friend WithEvents cmbAdministrativeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lblLocality As System.Windows.Forms.Label
    Friend WithEvents cmbLocality As System.Windows.Forms.ComboBox
    Friend WithEvents chkIntravilan As System.Windows.Forms.CheckBox
    Friend WithEvents lblDistrict As System.Windows.Forms.Label
    Friend WithEvents cmbDistrictType As System.Windows.Forms.ComboBox
    Friend WithEvents txtDistrictName As System.Windows.Forms.TextBox
    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents cmbStreetType As System.Windows.Forms.ComboBox
    Friend WithEvents txtStreetName As System.Windows.Forms.TextBox
    Friend WithEvents lblPostalNumber As System.Windows.Forms.Label
    Friend WithEvents txtPostalNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblZipCode As System.Windows.Forms.Label
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents lblBlock As System.Windows.Forms.Label
    Friend WithEvents txtBlock As System.Windows.Forms.TextBox
    Friend WithEvents lblEntry As System.Windows.Forms.Label
    Friend WithEvents txtEntry As System.Windows.Forms.TextBox
    Friend WithEvents lblFloor As System.Windows.Forms.Label
    Friend WithEvents txtFloor As System.Windows.Forms.TextBox
    Friend WithEvents lblApNo As System.Windows.Forms.Label
    Friend WithEvents txtApNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSection As System.Windows.Forms.Label
    Friend WithEvents txtSection As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
End Class
