<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportDXFApproval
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportDXFApproval))
        Me.WizardControl = New CustomControls.Wizard
        Me.pgSelectImm = New CustomControls.WizardPage
        Me.grpOverwrite = New System.Windows.Forms.GroupBox
        Me.lstImmovables = New System.Windows.Forms.ListBox
        Me.rdNewImmovable = New System.Windows.Forms.RadioButton
        Me.rdOverwrite = New System.Windows.Forms.RadioButton
        Me.pgSelectLandEntity = New CustomControls.WizardPage
        Me.Map1 = New GenerareCP.MapControl(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdPan = New System.Windows.Forms.ToolStripButton
        Me.cmdZoomIn = New System.Windows.Forms.ToolStripButton
        Me.cmdZoomOut = New System.Windows.Forms.ToolStripButton
        Me.cmdZoomSelected = New System.Windows.Forms.ToolStripButton
        Me.lstEntities = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbLayers = New System.Windows.Forms.ComboBox
        Me.pgBrowse = New CustomControls.WizardPage
        Me.txtOpenFile = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.cmdOpenFile = New System.Windows.Forms.Button
        Me.pgInFo = New CustomControls.WizardPage
        Me.pgFinish = New CustomControls.WizardPage
        Me.DlgFile1 = New System.Windows.Forms.OpenFileDialog
        Me.WizardControl.SuspendLayout()
        Me.pgSelectImm.SuspendLayout()
        Me.grpOverwrite.SuspendLayout()
        Me.pgSelectLandEntity.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pgBrowse.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardControl
        '
        Me.WizardControl.BackText = "< &Inapoi"
        Me.WizardControl.CancelText = "OK"
        Me.WizardControl.Controls.Add(Me.pgFinish)
        Me.WizardControl.Controls.Add(Me.pgSelectImm)
        Me.WizardControl.Controls.Add(Me.pgSelectLandEntity)
        Me.WizardControl.Controls.Add(Me.pgBrowse)
        Me.WizardControl.Controls.Add(Me.pgInFo)
        Me.WizardControl.HeaderImage = CType(resources.GetObject("WizardControl.HeaderImage"), System.Drawing.Image)
        Me.WizardControl.HelpText = "&Help"
        Me.WizardControl.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl.Name = "WizardControl"
        Me.WizardControl.NextText = "&Inainte >"
        Me.WizardControl.Pages.AddRange(New CustomControls.WizardPage() {Me.pgInFo, Me.pgBrowse, Me.pgSelectLandEntity, Me.pgSelectImm, Me.pgFinish})
        Me.WizardControl.Size = New System.Drawing.Size(490, 418)
        Me.WizardControl.TabIndex = 0
        Me.WizardControl.WelcomeImage = CType(resources.GetObject("WizardControl.WelcomeImage"), System.Drawing.Image)
        '
        'pgSelectImm
        '
        Me.pgSelectImm.Controls.Add(Me.grpOverwrite)
        Me.pgSelectImm.Controls.Add(Me.rdNewImmovable)
        Me.pgSelectImm.Controls.Add(Me.rdOverwrite)
        Me.pgSelectImm.Description = "Selectati tipul de import al fisierului CP"
        Me.pgSelectImm.Location = New System.Drawing.Point(0, 0)
        Me.pgSelectImm.Name = "pgSelectImm"
        Me.pgSelectImm.Size = New System.Drawing.Size(490, 370)
        Me.pgSelectImm.TabIndex = 15
        Me.pgSelectImm.Title = "Selectati tipul de import"
        '
        'grpOverwrite
        '
        Me.grpOverwrite.Controls.Add(Me.lstImmovables)
        Me.grpOverwrite.Location = New System.Drawing.Point(9, 97)
        Me.grpOverwrite.Name = "grpOverwrite"
        Me.grpOverwrite.Size = New System.Drawing.Size(347, 100)
        Me.grpOverwrite.TabIndex = 27
        Me.grpOverwrite.TabStop = False
        '
        'lstImmovables
        '
        Me.lstImmovables.FormattingEnabled = True
        Me.lstImmovables.Location = New System.Drawing.Point(3, 12)
        Me.lstImmovables.Name = "lstImmovables"
        Me.lstImmovables.ScrollAlwaysVisible = True
        Me.lstImmovables.Size = New System.Drawing.Size(260, 82)
        Me.lstImmovables.TabIndex = 2
        '
        'rdNewImmovable
        '
        Me.rdNewImmovable.AutoSize = True
        Me.rdNewImmovable.Location = New System.Drawing.Point(12, 203)
        Me.rdNewImmovable.Name = "rdNewImmovable"
        Me.rdNewImmovable.Size = New System.Drawing.Size(158, 17)
        Me.rdNewImmovable.TabIndex = 25
        Me.rdNewImmovable.TabStop = True
        Me.rdNewImmovable.Text = "Creaza lucrare tehnica noua"
        Me.rdNewImmovable.UseVisualStyleBackColor = True
        '
        'rdOverwrite
        '
        Me.rdOverwrite.AutoSize = True
        Me.rdOverwrite.Location = New System.Drawing.Point(12, 75)
        Me.rdOverwrite.Name = "rdOverwrite"
        Me.rdOverwrite.Size = New System.Drawing.Size(187, 17)
        Me.rdOverwrite.TabIndex = 24
        Me.rdOverwrite.TabStop = True
        Me.rdOverwrite.Text = "Suprascrie lucrare tehnica existent"
        Me.rdOverwrite.UseVisualStyleBackColor = True
        '
        'pgSelectLandEntity
        '
        Me.pgSelectLandEntity.Controls.Add(Me.Map1)
        Me.pgSelectLandEntity.Controls.Add(Me.ToolStrip1)
        Me.pgSelectLandEntity.Controls.Add(Me.lstEntities)
        Me.pgSelectLandEntity.Controls.Add(Me.Label1)
        Me.pgSelectLandEntity.Controls.Add(Me.cmbLayers)
        Me.pgSelectLandEntity.Description = "Se va selecta entitatea care se va asocia lucrarii tehnice"
        Me.pgSelectLandEntity.Location = New System.Drawing.Point(0, 0)
        Me.pgSelectLandEntity.Name = "pgSelectLandEntity"
        Me.pgSelectLandEntity.Size = New System.Drawing.Size(490, 370)
        Me.pgSelectLandEntity.TabIndex = 12
        Me.pgSelectLandEntity.Title = "Selectarea entitatii asociate lucrarii tehnice"
        '
        'Map1
        '
        Me.Map1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Map1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Map1.ButtonIndex = GenerareCP.MapControl.ButtonsType.None
        Me.Map1.Filtered = False
        Me.Map1.Location = New System.Drawing.Point(176, 88)
        Me.Map1.Name = "Map1"
        Me.Map1.Rectangle = CType(resources.GetObject("Map1.Rectangle"), System.Drawing.RectangleF)
        Me.Map1.ShowEntityName = True
        Me.Map1.ShowErrors = True
        Me.Map1.ShowPointNo = True
        Me.Map1.ShowRectangle = False
        Me.Map1.Size = New System.Drawing.Size(285, 238)
        Me.Map1.TabIndex = 5
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Enabled = False
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPan, Me.cmdZoomIn, Me.cmdZoomOut, Me.cmdZoomSelected})
        Me.ToolStrip1.Location = New System.Drawing.Point(176, 329)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(95, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdPan
        '
        Me.cmdPan.CheckOnClick = True
        Me.cmdPan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdPan.Image = CType(resources.GetObject("cmdPan.Image"), System.Drawing.Image)
        Me.cmdPan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPan.Name = "cmdPan"
        Me.cmdPan.Size = New System.Drawing.Size(23, 22)
        Me.cmdPan.Text = "Pan"
        '
        'cmdZoomIn
        '
        Me.cmdZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdZoomIn.Image = CType(resources.GetObject("cmdZoomIn.Image"), System.Drawing.Image)
        Me.cmdZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdZoomIn.Name = "cmdZoomIn"
        Me.cmdZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.cmdZoomIn.Text = "Zoom In"
        '
        'cmdZoomOut
        '
        Me.cmdZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdZoomOut.Image = CType(resources.GetObject("cmdZoomOut.Image"), System.Drawing.Image)
        Me.cmdZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdZoomOut.Name = "cmdZoomOut"
        Me.cmdZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.cmdZoomOut.Text = "Zoom Out"
        '
        'cmdZoomSelected
        '
        Me.cmdZoomSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdZoomSelected.Image = CType(resources.GetObject("cmdZoomSelected.Image"), System.Drawing.Image)
        Me.cmdZoomSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdZoomSelected.Name = "cmdZoomSelected"
        Me.cmdZoomSelected.Size = New System.Drawing.Size(23, 22)
        Me.cmdZoomSelected.Text = "Zoom Selected"
        '
        'lstEntities
        '
        Me.lstEntities.FormattingEnabled = True
        Me.lstEntities.Location = New System.Drawing.Point(13, 116)
        Me.lstEntities.Name = "lstEntities"
        Me.lstEntities.ScrollAlwaysVisible = True
        Me.lstEntities.Size = New System.Drawing.Size(156, 238)
        Me.lstEntities.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(302, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Selectati stratul corespunzator poliliniei asociate lucrarii tehnice"
        '
        'cmbLayers
        '
        Me.cmbLayers.FormattingEnabled = True
        Me.cmbLayers.Location = New System.Drawing.Point(13, 88)
        Me.cmbLayers.Name = "cmbLayers"
        Me.cmbLayers.Size = New System.Drawing.Size(156, 21)
        Me.cmbLayers.TabIndex = 0
        '
        'pgBrowse
        '
        Me.pgBrowse.Controls.Add(Me.txtOpenFile)
        Me.pgBrowse.Controls.Add(Me.lblNote)
        Me.pgBrowse.Controls.Add(Me.cmdOpenFile)
        Me.pgBrowse.Description = "Selectati fisierul DXF pentru a fi deschis spre preluarea datelor"
        Me.pgBrowse.Location = New System.Drawing.Point(0, 0)
        Me.pgBrowse.Name = "pgBrowse"
        Me.pgBrowse.Size = New System.Drawing.Size(490, 370)
        Me.pgBrowse.TabIndex = 11
        Me.pgBrowse.Title = "Selectare Fisier DXF"
        '
        'txtOpenFile
        '
        Me.txtOpenFile.Location = New System.Drawing.Point(12, 96)
        Me.txtOpenFile.Name = "txtOpenFile"
        Me.txtOpenFile.ReadOnly = True
        Me.txtOpenFile.Size = New System.Drawing.Size(355, 20)
        Me.txtOpenFile.TabIndex = 0
        '
        'lblNote
        '
        Me.lblNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNote.Location = New System.Drawing.Point(12, 255)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(439, 56)
        Me.lblNote.TabIndex = 2
        '
        'cmdOpenFile
        '
        Me.cmdOpenFile.Location = New System.Drawing.Point(386, 94)
        Me.cmdOpenFile.Name = "cmdOpenFile"
        Me.cmdOpenFile.Size = New System.Drawing.Size(75, 23)
        Me.cmdOpenFile.TabIndex = 1
        Me.cmdOpenFile.Text = "Rasfoire..."
        Me.cmdOpenFile.UseVisualStyleBackColor = True
        '
        'pgInFo
        '
        Me.pgInFo.Description = "Utilitar pentru importul geometriilor din fisier Autocad DXF"
        Me.pgInFo.Location = New System.Drawing.Point(0, 0)
        Me.pgInFo.Name = "pgInFo"
        Me.pgInFo.Size = New System.Drawing.Size(490, 370)
        Me.pgInFo.Style = CustomControls.WizardPageStyle.Welcome
        Me.pgInFo.TabIndex = 10
        Me.pgInFo.Title = "Import din fisier DXF"
        '
        'pgFinish
        '
        Me.pgFinish.Location = New System.Drawing.Point(0, 0)
        Me.pgFinish.Name = "pgFinish"
        Me.pgFinish.Size = New System.Drawing.Size(490, 370)
        Me.pgFinish.Style = CustomControls.WizardPageStyle.Finish
        Me.pgFinish.TabIndex = 16
        Me.pgFinish.Title = "Fisierul importat cu succes!"
        '
        'DlgFile1
        '
        '
        'frmImportDXFApproval
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 418)
        Me.Controls.Add(Me.WizardControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportDXFApproval"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import din fisier DXF"
        Me.WizardControl.ResumeLayout(False)
        Me.pgSelectImm.ResumeLayout(False)
        Me.pgSelectImm.PerformLayout()
        Me.grpOverwrite.ResumeLayout(False)
        Me.pgSelectLandEntity.ResumeLayout(False)
        Me.pgSelectLandEntity.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pgBrowse.ResumeLayout(False)
        Me.pgBrowse.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WizardControl As CustomControls.Wizard
    Friend WithEvents pgBrowse As CustomControls.WizardPage
    Friend WithEvents cmdOpenFile As System.Windows.Forms.Button
    Friend WithEvents txtOpenFile As System.Windows.Forms.TextBox
    Friend WithEvents pgInFo As CustomControls.WizardPage
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents DlgFile1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pgSelectLandEntity As CustomControls.WizardPage
    Friend WithEvents lstEntities As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbLayers As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPan As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoomSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Map1 As GenerareCP.MapControl
    Friend WithEvents pgFinish As CustomControls.WizardPage
    Friend WithEvents pgSelectImm As CustomControls.WizardPage
    Friend WithEvents grpOverwrite As System.Windows.Forms.GroupBox
    Friend WithEvents lstImmovables As System.Windows.Forms.ListBox
    Friend WithEvents rdNewImmovable As System.Windows.Forms.RadioButton
    Friend WithEvents rdOverwrite As System.Windows.Forms.RadioButton

End Class
