<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportCP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportCP))
        Me.wzControl = New CustomControls.Wizard()
        Me.wpImportType = New CustomControls.WizardPage()
        Me.grpOverwrite = New System.Windows.Forms.GroupBox()
        Me.lstImmovables = New System.Windows.Forms.ListBox()
        Me.grpNewImmovable = New System.Windows.Forms.GroupBox()
        Me.txtTopoNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbImmovabletype = New System.Windows.Forms.ComboBox()
        Me.lblImmovabletype = New System.Windows.Forms.Label()
        Me.txtLandbookNumber = New System.Windows.Forms.TextBox()
        Me.lblLandbookNumber = New System.Windows.Forms.Label()
        Me.txtCadastralNumber = New System.Windows.Forms.TextBox()
        Me.lblCadastralNumber = New System.Windows.Forms.Label()
        Me.rdNewImmovable = New System.Windows.Forms.RadioButton()
        Me.rdOverwrite = New System.Windows.Forms.RadioButton()
        Me.wpFinish = New CustomControls.WizardPage()
        Me.wpSelectFile = New CustomControls.WizardPage()
        Me.grpCPContain = New System.Windows.Forms.GroupBox()
        Me.txtCPContainer = New System.Windows.Forms.TextBox()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.lblFilePath = New System.Windows.Forms.Label()
        Me.wpWelcome = New CustomControls.WizardPage()
        Me.CPOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.wzControl.SuspendLayout()
        Me.wpImportType.SuspendLayout()
        Me.grpOverwrite.SuspendLayout()
        Me.grpNewImmovable.SuspendLayout()
        Me.wpSelectFile.SuspendLayout()
        Me.grpCPContain.SuspendLayout()
        Me.SuspendLayout()
        '
        'wzControl
        '
        Me.wzControl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.wzControl.BackText = "< &Inapoi"
        Me.wzControl.CancelText = "Cancel"
        Me.wzControl.Controls.Add(Me.wpWelcome)
        Me.wzControl.Controls.Add(Me.wpFinish)
        Me.wzControl.Controls.Add(Me.wpImportType)
        Me.wzControl.Controls.Add(Me.wpSelectFile)
        Me.wzControl.HeaderImage = CType(resources.GetObject("wzControl.HeaderImage"), System.Drawing.Image)
        Me.wzControl.HelpText = "&Ajutor"
        Me.wzControl.Location = New System.Drawing.Point(0, 0)
        Me.wzControl.Name = "wzControl"
        Me.wzControl.NextText = "&Inainte >"
        Me.wzControl.Pages.AddRange(New CustomControls.WizardPage() {Me.wpWelcome, Me.wpSelectFile, Me.wpImportType, Me.wpFinish})
        Me.wzControl.Size = New System.Drawing.Size(392, 416)
        Me.wzControl.TabIndex = 0
        Me.wzControl.WelcomeImage = CType(resources.GetObject("wzControl.WelcomeImage"), System.Drawing.Image)
        '
        'wpImportType
        '
        Me.wpImportType.Controls.Add(Me.grpOverwrite)
        Me.wpImportType.Controls.Add(Me.grpNewImmovable)
        Me.wpImportType.Controls.Add(Me.rdNewImmovable)
        Me.wpImportType.Controls.Add(Me.rdOverwrite)
        Me.wpImportType.Description = "Selectati tipul de import al fisierului CP"
        Me.wpImportType.Location = New System.Drawing.Point(0, 0)
        Me.wpImportType.Name = "wpImportType"
        Me.wpImportType.Size = New System.Drawing.Size(428, 208)
        Me.wpImportType.TabIndex = 13
        Me.wpImportType.Title = "Selectare tip import"
        '
        'grpOverwrite
        '
        Me.grpOverwrite.Controls.Add(Me.lstImmovables)
        Me.grpOverwrite.Location = New System.Drawing.Point(9, 99)
        Me.grpOverwrite.Name = "grpOverwrite"
        Me.grpOverwrite.Size = New System.Drawing.Size(347, 100)
        Me.grpOverwrite.TabIndex = 23
        Me.grpOverwrite.TabStop = False
        '
        'lstImmovables
        '
        Me.lstImmovables.FormattingEnabled = True
        Me.lstImmovables.Location = New System.Drawing.Point(8, 11)
        Me.lstImmovables.Name = "lstImmovables"
        Me.lstImmovables.ScrollAlwaysVisible = True
        Me.lstImmovables.Size = New System.Drawing.Size(260, 82)
        Me.lstImmovables.TabIndex = 2
        '
        'grpNewImmovable
        '
        Me.grpNewImmovable.Controls.Add(Me.txtTopoNo)
        Me.grpNewImmovable.Controls.Add(Me.Label1)
        Me.grpNewImmovable.Controls.Add(Me.cmbImmovabletype)
        Me.grpNewImmovable.Controls.Add(Me.lblImmovabletype)
        Me.grpNewImmovable.Controls.Add(Me.txtLandbookNumber)
        Me.grpNewImmovable.Controls.Add(Me.lblLandbookNumber)
        Me.grpNewImmovable.Controls.Add(Me.txtCadastralNumber)
        Me.grpNewImmovable.Controls.Add(Me.lblCadastralNumber)
        Me.grpNewImmovable.Location = New System.Drawing.Point(9, 220)
        Me.grpNewImmovable.Name = "grpNewImmovable"
        Me.grpNewImmovable.Size = New System.Drawing.Size(350, 127)
        Me.grpNewImmovable.TabIndex = 22
        Me.grpNewImmovable.TabStop = False
        '
        'txtTopoNo
        '
        Me.txtTopoNo.Enabled = False
        Me.txtTopoNo.Location = New System.Drawing.Point(105, 42)
        Me.txtTopoNo.Name = "txtTopoNo"
        Me.txtTopoNo.Size = New System.Drawing.Size(166, 20)
        Me.txtTopoNo.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Nr Topografic"
        '
        'cmbImmovabletype
        '
        Me.cmbImmovabletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImmovabletype.FormattingEnabled = True
        Me.cmbImmovabletype.Location = New System.Drawing.Point(105, 95)
        Me.cmbImmovabletype.Name = "cmbImmovabletype"
        Me.cmbImmovabletype.Size = New System.Drawing.Size(166, 21)
        Me.cmbImmovabletype.TabIndex = 20
        '
        'lblImmovabletype
        '
        Me.lblImmovabletype.AutoSize = True
        Me.lblImmovabletype.Location = New System.Drawing.Point(10, 98)
        Me.lblImmovabletype.Name = "lblImmovabletype"
        Me.lblImmovabletype.Size = New System.Drawing.Size(52, 13)
        Me.lblImmovabletype.TabIndex = 21
        Me.lblImmovabletype.Text = "Tip Imobil"
        '
        'txtLandbookNumber
        '
        Me.txtLandbookNumber.Location = New System.Drawing.Point(105, 69)
        Me.txtLandbookNumber.Name = "txtLandbookNumber"
        Me.txtLandbookNumber.Size = New System.Drawing.Size(166, 20)
        Me.txtLandbookNumber.TabIndex = 19
        '
        'lblLandbookNumber
        '
        Me.lblLandbookNumber.AutoSize = True
        Me.lblLandbookNumber.Location = New System.Drawing.Point(10, 71)
        Me.lblLandbookNumber.Name = "lblLandbookNumber"
        Me.lblLandbookNumber.Size = New System.Drawing.Size(73, 13)
        Me.lblLandbookNumber.TabIndex = 18
        Me.lblLandbookNumber.Text = "Carte funciara"
        '
        'txtCadastralNumber
        '
        Me.txtCadastralNumber.Location = New System.Drawing.Point(105, 16)
        Me.txtCadastralNumber.Name = "txtCadastralNumber"
        Me.txtCadastralNumber.Size = New System.Drawing.Size(166, 20)
        Me.txtCadastralNumber.TabIndex = 17
        '
        'lblCadastralNumber
        '
        Me.lblCadastralNumber.AutoSize = True
        Me.lblCadastralNumber.Location = New System.Drawing.Point(10, 18)
        Me.lblCadastralNumber.Name = "lblCadastralNumber"
        Me.lblCadastralNumber.Size = New System.Drawing.Size(85, 13)
        Me.lblCadastralNumber.TabIndex = 16
        Me.lblCadastralNumber.Text = "Numar Cadastral"
        '
        'rdNewImmovable
        '
        Me.rdNewImmovable.AutoSize = True
        Me.rdNewImmovable.Location = New System.Drawing.Point(12, 205)
        Me.rdNewImmovable.Name = "rdNewImmovable"
        Me.rdNewImmovable.Size = New System.Drawing.Size(108, 17)
        Me.rdNewImmovable.TabIndex = 1
        Me.rdNewImmovable.TabStop = True
        Me.rdNewImmovable.Text = "Creaza imobil nou"
        Me.rdNewImmovable.UseVisualStyleBackColor = True
        '
        'rdOverwrite
        '
        Me.rdOverwrite.AutoSize = True
        Me.rdOverwrite.Location = New System.Drawing.Point(12, 77)
        Me.rdOverwrite.Name = "rdOverwrite"
        Me.rdOverwrite.Size = New System.Drawing.Size(143, 17)
        Me.rdOverwrite.TabIndex = 0
        Me.rdOverwrite.TabStop = True
        Me.rdOverwrite.Text = "Suprascrie imobil existent"
        Me.rdOverwrite.UseVisualStyleBackColor = True
        '
        'wpFinish
        '
        Me.wpFinish.Location = New System.Drawing.Point(0, 0)
        Me.wpFinish.Name = "wpFinish"
        Me.wpFinish.Size = New System.Drawing.Size(392, 368)
        Me.wpFinish.Style = CustomControls.WizardPageStyle.Finish
        Me.wpFinish.TabIndex = 12
        Me.wpFinish.Title = "Fisier importat cu succes!"
        '
        'wpSelectFile
        '
        Me.wpSelectFile.Controls.Add(Me.grpCPContain)
        Me.wpSelectFile.Controls.Add(Me.cmdBrowse)
        Me.wpSelectFile.Controls.Add(Me.txtFilePath)
        Me.wpSelectFile.Controls.Add(Me.lblFilePath)
        Me.wpSelectFile.Description = "Selectati fisierul ce va fi importat"
        Me.wpSelectFile.Location = New System.Drawing.Point(0, 0)
        Me.wpSelectFile.Name = "wpSelectFile"
        Me.wpSelectFile.Size = New System.Drawing.Size(428, 208)
        Me.wpSelectFile.TabIndex = 11
        Me.wpSelectFile.Title = "Selectare fisier"
        '
        'grpCPContain
        '
        Me.grpCPContain.Controls.Add(Me.txtCPContainer)
        Me.grpCPContain.Location = New System.Drawing.Point(15, 125)
        Me.grpCPContain.Name = "grpCPContain"
        Me.grpCPContain.Size = New System.Drawing.Size(365, 189)
        Me.grpCPContain.TabIndex = 3
        Me.grpCPContain.TabStop = False
        Me.grpCPContain.Text = "Confinut Fisier"
        '
        'txtCPContainer
        '
        Me.txtCPContainer.BackColor = System.Drawing.SystemColors.Window
        Me.txtCPContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCPContainer.Location = New System.Drawing.Point(3, 16)
        Me.txtCPContainer.Multiline = True
        Me.txtCPContainer.Name = "txtCPContainer"
        Me.txtCPContainer.ReadOnly = True
        Me.txtCPContainer.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCPContainer.Size = New System.Drawing.Size(359, 170)
        Me.txtCPContainer.TabIndex = 0
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Image = CType(resources.GetObject("cmdBrowse.Image"), System.Drawing.Image)
        Me.cmdBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBrowse.Location = New System.Drawing.Point(305, 85)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse.TabIndex = 2
        Me.cmdBrowse.Text = "Rasfoire"
        Me.cmdBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'txtFilePath
        '
        Me.txtFilePath.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilePath.Location = New System.Drawing.Point(15, 88)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.Size = New System.Drawing.Size(279, 20)
        Me.txtFilePath.TabIndex = 1
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = True
        Me.lblFilePath.Location = New System.Drawing.Point(12, 72)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(48, 13)
        Me.lblFilePath.TabIndex = 0
        Me.lblFilePath.Text = "Fisier CP"
        '
        'wpWelcome
        '
        Me.wpWelcome.Description = "Importul fisierelor CP generate cu versiuni anterioare."
        Me.wpWelcome.Location = New System.Drawing.Point(0, 0)
        Me.wpWelcome.Name = "wpWelcome"
        Me.wpWelcome.Size = New System.Drawing.Size(392, 368)
        Me.wpWelcome.Style = CustomControls.WizardPageStyle.Welcome
        Me.wpWelcome.TabIndex = 10
        Me.wpWelcome.Title = "Import fisier CP versiunea 1"
        '
        'CPOpenFile
        '
        Me.CPOpenFile.Filter = "Fisier CP (*.cp)|*.cp"
        Me.CPOpenFile.Title = "Selectati fisierul ce va fi importat"
        '
        'frmImportCP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 416)
        Me.Controls.Add(Me.wzControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportCP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importa CP v 1.0"
        Me.wzControl.ResumeLayout(False)
        Me.wpImportType.ResumeLayout(False)
        Me.wpImportType.PerformLayout()
        Me.grpOverwrite.ResumeLayout(False)
        Me.grpNewImmovable.ResumeLayout(False)
        Me.grpNewImmovable.PerformLayout()
        Me.wpSelectFile.ResumeLayout(False)
        Me.wpSelectFile.PerformLayout()
        Me.grpCPContain.ResumeLayout(False)
        Me.grpCPContain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents wzControl As CustomControls.Wizard
    Friend WithEvents wpWelcome As CustomControls.WizardPage
    Friend WithEvents wpSelectFile As CustomControls.WizardPage
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents grpCPContain As System.Windows.Forms.GroupBox
    Friend WithEvents txtCPContainer As System.Windows.Forms.TextBox
    Friend WithEvents CPOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents wpImportType As CustomControls.WizardPage
    Friend WithEvents rdNewImmovable As System.Windows.Forms.RadioButton
    Friend WithEvents rdOverwrite As System.Windows.Forms.RadioButton
    Friend WithEvents wpFinish As CustomControls.WizardPage
    Friend WithEvents lstImmovables As System.Windows.Forms.ListBox
    Friend WithEvents grpOverwrite As System.Windows.Forms.GroupBox
    Friend WithEvents grpNewImmovable As System.Windows.Forms.GroupBox
    Friend WithEvents cmbImmovabletype As System.Windows.Forms.ComboBox
    Friend WithEvents lblImmovabletype As System.Windows.Forms.Label
    Friend WithEvents txtLandbookNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLandbookNumber As System.Windows.Forms.Label
    Friend WithEvents txtCadastralNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCadastralNumber As System.Windows.Forms.Label
    Friend WithEvents txtTopoNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
