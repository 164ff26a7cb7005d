<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApartament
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApartament))
        Me.txtSection = New System.Windows.Forms.TextBox
        Me.lblSection = New System.Windows.Forms.Label
        Me.txtEntry = New System.Windows.Forms.TextBox
        Me.lblEntry = New System.Windows.Forms.Label
        Me.txtApNo = New System.Windows.Forms.TextBox
        Me.lblApNo = New System.Windows.Forms.Label
        Me.lblLandIndivisionArea = New System.Windows.Forms.Label
        Me.lblCommonPartsArea = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.grpNotes = New System.Windows.Forms.GroupBox
        Me.txtFloor = New System.Windows.Forms.TextBox
        Me.lblFloor = New System.Windows.Forms.Label
        Me.txtSupMasurataSol = New System.Windows.Forms.TextBox
        Me.txtSupUtila = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblLandIndivision = New System.Windows.Forms.Label
        Me.cboCotaPartiComune = New System.Windows.Forms.ComboBox
        Me.txtCotaPartiComune = New System.Windows.Forms.MaskedTextBox
        Me.txtCotaTerenIndiviza = New System.Windows.Forms.MaskedTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.chkTipOperatie = New System.Windows.Forms.CheckBox
        Me.btnAdauga = New System.Windows.Forms.Button
        Me.txtProvenientaNoua = New System.Windows.Forms.TextBox
        Me.txtProvenienta = New System.Windows.Forms.TextBox
        Me.txtTopoNo = New System.Windows.Forms.TextBox
        Me.lblTopoNo = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlButtons.SuspendLayout()
        Me.grpNotes.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSection
        '
        Me.txtSection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSection.Location = New System.Drawing.Point(141, 34)
        Me.txtSection.MaxLength = 10
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(149, 20)
        Me.txtSection.TabIndex = 1
        '
        'lblSection
        '
        Me.lblSection.AutoSize = True
        Me.lblSection.Location = New System.Drawing.Point(10, 37)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.Size = New System.Drawing.Size(46, 13)
        Me.lblSection.TabIndex = 11
        Me.lblSection.Text = "Tronson"
        '
        'txtEntry
        '
        Me.txtEntry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEntry.Location = New System.Drawing.Point(141, 60)
        Me.txtEntry.MaxLength = 10
        Me.txtEntry.Name = "txtEntry"
        Me.txtEntry.Size = New System.Drawing.Size(149, 20)
        Me.txtEntry.TabIndex = 2
        '
        'lblEntry
        '
        Me.lblEntry.AutoSize = True
        Me.lblEntry.Location = New System.Drawing.Point(10, 63)
        Me.lblEntry.Name = "lblEntry"
        Me.lblEntry.Size = New System.Drawing.Size(35, 13)
        Me.lblEntry.TabIndex = 13
        Me.lblEntry.Text = "Scara"
        '
        'txtApNo
        '
        Me.txtApNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtApNo.Location = New System.Drawing.Point(141, 111)
        Me.txtApNo.MaxLength = 10
        Me.txtApNo.Name = "txtApNo"
        Me.txtApNo.Size = New System.Drawing.Size(149, 20)
        Me.txtApNo.TabIndex = 4
        '
        'lblApNo
        '
        Me.lblApNo.AutoSize = True
        Me.lblApNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApNo.Location = New System.Drawing.Point(10, 114)
        Me.lblApNo.Name = "lblApNo"
        Me.lblApNo.Size = New System.Drawing.Size(91, 13)
        Me.lblApNo.TabIndex = 18
        Me.lblApNo.Text = "Nr. apartament"
        '
        'lblLandIndivisionArea
        '
        Me.lblLandIndivisionArea.AutoSize = True
        Me.lblLandIndivisionArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLandIndivisionArea.Location = New System.Drawing.Point(10, 140)
        Me.lblLandIndivisionArea.Name = "lblLandIndivisionArea"
        Me.lblLandIndivisionArea.Size = New System.Drawing.Size(102, 13)
        Me.lblLandIndivisionArea.TabIndex = 20
        Me.lblLandIndivisionArea.Text = "Suprafata construita"
        '
        'lblCommonPartsArea
        '
        Me.lblCommonPartsArea.AutoSize = True
        Me.lblCommonPartsArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommonPartsArea.Location = New System.Drawing.Point(10, 166)
        Me.lblCommonPartsArea.Name = "lblCommonPartsArea"
        Me.lblCommonPartsArea.Size = New System.Drawing.Size(90, 13)
        Me.lblCommonPartsArea.TabIndex = 22
        Me.lblCommonPartsArea.Text = "Suprafata utila"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(2, 14)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(280, 73)
        Me.txtNotes.TabIndex = 12
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.Label3)
        Me.pnlButtons.Controls.Add(Me.cmdCancel)
        Me.pnlButtons.Controls.Add(Me.cmdOk)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 469)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(311, 60)
        Me.pnlButtons.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Campurile ingrosate sunt obligatorii!"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(234, 9)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 26)
        Me.cmdCancel.TabIndex = 21
        Me.cmdCancel.Text = "Renunta"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(163, 9)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 20
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.txtNotes)
        Me.grpNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNotes.Location = New System.Drawing.Point(12, 268)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(288, 93)
        Me.grpNotes.TabIndex = 11
        Me.grpNotes.TabStop = False
        Me.grpNotes.Text = "Mentiuni"
        '
        'txtFloor
        '
        Me.txtFloor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFloor.Location = New System.Drawing.Point(141, 86)
        Me.txtFloor.Name = "txtFloor"
        Me.txtFloor.Size = New System.Drawing.Size(149, 20)
        Me.txtFloor.TabIndex = 3
        '
        'lblFloor
        '
        Me.lblFloor.AutoSize = True
        Me.lblFloor.Location = New System.Drawing.Point(10, 89)
        Me.lblFloor.Name = "lblFloor"
        Me.lblFloor.Size = New System.Drawing.Size(25, 13)
        Me.lblFloor.TabIndex = 32
        Me.lblFloor.Text = "Etaj"
        '
        'txtSupMasurataSol
        '
        Me.txtSupMasurataSol.Location = New System.Drawing.Point(141, 137)
        Me.txtSupMasurataSol.Name = "txtSupMasurataSol"
        Me.txtSupMasurataSol.Size = New System.Drawing.Size(149, 20)
        Me.txtSupMasurataSol.TabIndex = 5
        '
        'txtSupUtila
        '
        Me.txtSupUtila.Location = New System.Drawing.Point(141, 163)
        Me.txtSupUtila.Name = "txtSupUtila"
        Me.txtSupUtila.Size = New System.Drawing.Size(149, 20)
        Me.txtSupUtila.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 219)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Cota parti comune"
        '
        'lblLandIndivision
        '
        Me.lblLandIndivision.AutoSize = True
        Me.lblLandIndivision.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLandIndivision.Location = New System.Drawing.Point(10, 243)
        Me.lblLandIndivision.Name = "lblLandIndivision"
        Me.lblLandIndivision.Size = New System.Drawing.Size(94, 13)
        Me.lblLandIndivision.TabIndex = 36
        Me.lblLandIndivision.Text = "Cota teren indiviza"
        '
        'cboCotaPartiComune
        '
        Me.cboCotaPartiComune.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCotaPartiComune.FormattingEnabled = True
        Me.cboCotaPartiComune.Location = New System.Drawing.Point(141, 189)
        Me.cboCotaPartiComune.Name = "cboCotaPartiComune"
        Me.cboCotaPartiComune.Size = New System.Drawing.Size(149, 21)
        Me.cboCotaPartiComune.TabIndex = 7
        '
        'txtCotaPartiComune
        '
        Me.txtCotaPartiComune.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Insert
        Me.txtCotaPartiComune.Location = New System.Drawing.Point(141, 216)
        Me.txtCotaPartiComune.Name = "txtCotaPartiComune"
        Me.txtCotaPartiComune.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtCotaPartiComune.Size = New System.Drawing.Size(149, 20)
        Me.txtCotaPartiComune.TabIndex = 8
        '
        'txtCotaTerenIndiviza
        '
        Me.txtCotaTerenIndiviza.Location = New System.Drawing.Point(141, 240)
        Me.txtCotaTerenIndiviza.Name = "txtCotaTerenIndiviza"
        Me.txtCotaTerenIndiviza.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtCotaTerenIndiviza.Size = New System.Drawing.Size(149, 20)
        Me.txtCotaTerenIndiviza.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.chkTipOperatie)
        Me.GroupBox1.Controls.Add(Me.btnAdauga)
        Me.GroupBox1.Controls.Add(Me.txtProvenientaNoua)
        Me.GroupBox1.Controls.Add(Me.txtProvenienta)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 367)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 96)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Provine din:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(2, 69)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 23)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Sterge"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chkTipOperatie
        '
        Me.chkTipOperatie.AutoSize = True
        Me.chkTipOperatie.Checked = True
        Me.chkTipOperatie.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTipOperatie.Location = New System.Drawing.Point(201, 72)
        Me.chkTipOperatie.Name = "chkTipOperatie"
        Me.chkTipOperatie.Size = New System.Drawing.Size(77, 17)
        Me.chkTipOperatie.TabIndex = 18
        Me.chkTipOperatie.Text = "Este alipire"
        Me.chkTipOperatie.UseVisualStyleBackColor = True
        '
        'btnAdauga
        '
        Me.btnAdauga.Location = New System.Drawing.Point(65, 69)
        Me.btnAdauga.Name = "btnAdauga"
        Me.btnAdauga.Size = New System.Drawing.Size(59, 23)
        Me.btnAdauga.TabIndex = 16
        Me.btnAdauga.Text = "Adauga"
        Me.btnAdauga.UseVisualStyleBackColor = True
        '
        'txtProvenientaNoua
        '
        Me.txtProvenientaNoua.Location = New System.Drawing.Point(129, 70)
        Me.txtProvenientaNoua.Name = "txtProvenientaNoua"
        Me.txtProvenientaNoua.Size = New System.Drawing.Size(66, 20)
        Me.txtProvenientaNoua.TabIndex = 17
        '
        'txtProvenienta
        '
        Me.txtProvenienta.Enabled = False
        Me.txtProvenienta.Location = New System.Drawing.Point(2, 14)
        Me.txtProvenienta.Multiline = True
        Me.txtProvenienta.Name = "txtProvenienta"
        Me.txtProvenienta.Size = New System.Drawing.Size(280, 51)
        Me.txtProvenienta.TabIndex = 14
        '
        'txtTopoNo
        '
        Me.txtTopoNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTopoNo.Location = New System.Drawing.Point(141, 8)
        Me.txtTopoNo.MaxLength = 10
        Me.txtTopoNo.Name = "txtTopoNo"
        Me.txtTopoNo.Size = New System.Drawing.Size(149, 20)
        Me.txtTopoNo.TabIndex = 0
        '
        'lblTopoNo
        '
        Me.lblTopoNo.AutoSize = True
        Me.lblTopoNo.Location = New System.Drawing.Point(10, 11)
        Me.lblTopoNo.Name = "lblTopoNo"
        Me.lblTopoNo.Size = New System.Drawing.Size(75, 13)
        Me.lblTopoNo.TabIndex = 45
        Me.lblTopoNo.Text = "Nr. Topografic"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "Cota"
        '
        'frmApartament
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 529)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTopoNo)
        Me.Controls.Add(Me.lblTopoNo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtCotaTerenIndiviza)
        Me.Controls.Add(Me.txtCotaPartiComune)
        Me.Controls.Add(Me.cboCotaPartiComune)
        Me.Controls.Add(Me.lblLandIndivision)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSupUtila)
        Me.Controls.Add(Me.txtSupMasurataSol)
        Me.Controls.Add(Me.txtFloor)
        Me.Controls.Add(Me.lblFloor)
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.lblCommonPartsArea)
        Me.Controls.Add(Me.lblLandIndivisionArea)
        Me.Controls.Add(Me.txtApNo)
        Me.Controls.Add(Me.lblApNo)
        Me.Controls.Add(Me.txtEntry)
        Me.Controls.Add(Me.lblEntry)
        Me.Controls.Add(Me.txtSection)
        Me.Controls.Add(Me.lblSection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApartament"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Introducere/editare unitati individuale"
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.grpNotes.ResumeLayout(False)
        Me.grpNotes.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSection As System.Windows.Forms.TextBox
    Friend WithEvents lblSection As System.Windows.Forms.Label
    Friend WithEvents txtEntry As System.Windows.Forms.TextBox
    Friend WithEvents lblEntry As System.Windows.Forms.Label
    Friend WithEvents txtApNo As System.Windows.Forms.TextBox
    Friend WithEvents lblApNo As System.Windows.Forms.Label
    Friend WithEvents lblLandIndivisionArea As System.Windows.Forms.Label
    Friend WithEvents lblCommonPartsArea As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents grpNotes As System.Windows.Forms.GroupBox
    Friend WithEvents txtFloor As System.Windows.Forms.TextBox
    Friend WithEvents lblFloor As System.Windows.Forms.Label
    Friend WithEvents txtSupMasurataSol As System.Windows.Forms.TextBox
    Friend WithEvents txtSupUtila As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLandIndivision As System.Windows.Forms.Label
    Friend WithEvents cboCotaPartiComune As System.Windows.Forms.ComboBox
    Friend WithEvents txtCotaPartiComune As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtCotaTerenIndiviza As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProvenienta As System.Windows.Forms.TextBox
    Friend WithEvents btnAdauga As System.Windows.Forms.Button
    Friend WithEvents txtProvenientaNoua As System.Windows.Forms.TextBox
    Friend WithEvents chkTipOperatie As System.Windows.Forms.CheckBox
    Friend WithEvents txtTopoNo As System.Windows.Forms.TextBox
    Friend WithEvents lblTopoNo As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
