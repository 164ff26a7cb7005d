<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportDXF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportDXF))
        Me.WizardControl = New CustomControls.Wizard
        Me.pgInFo = New CustomControls.WizardPage
        Me.pgFinish = New CustomControls.WizardPage
        Me.pgSelectImm = New CustomControls.WizardPage
        Me.grpNewImmovable = New System.Windows.Forms.GroupBox
        Me.txtTopoNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbImmovabletype = New System.Windows.Forms.ComboBox
        Me.lblImmovabletype = New System.Windows.Forms.Label
        Me.txtLandbookNumber = New System.Windows.Forms.TextBox
        Me.lblLandbookNumber = New System.Windows.Forms.Label
        Me.txtCadastralNumber = New System.Windows.Forms.TextBox
        Me.lblCadastralNumber = New System.Windows.Forms.Label
        Me.grpOverwrite = New System.Windows.Forms.GroupBox
        Me.lstImmovables = New System.Windows.Forms.ListBox
        Me.rdNewImmovable = New System.Windows.Forms.RadioButton
        Me.rdOverwrite = New System.Windows.Forms.RadioButton
        Me.pgReport = New CustomControls.WizardPage
        Me.lstRaport = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pgSelectBuildsEntities = New CustomControls.WizardPage
        Me.Map2 = New GenerareCP.MapControl(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.cmdPanC = New System.Windows.Forms.ToolStripButton
        Me.cmdZoomInC = New System.Windows.Forms.ToolStripButton
        Me.cmdZoomOutC = New System.Windows.Forms.ToolStripButton
        Me.cmdZoomSelectedC = New System.Windows.Forms.ToolStripButton
        Me.txtNrConst = New System.Windows.Forms.TextBox
        Me.lblConst = New System.Windows.Forms.Label
        Me.cmdAsociate = New System.Windows.Forms.Button
        Me.lstEntities2 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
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
        Me.DlgFile1 = New System.Windows.Forms.OpenFileDialog
        Me.WizardControl.SuspendLayout()
        Me.pgSelectImm.SuspendLayout()
        Me.grpNewImmovable.SuspendLayout()
        Me.grpOverwrite.SuspendLayout()
        Me.pgReport.SuspendLayout()
        Me.pgSelectBuildsEntities.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.pgSelectLandEntity.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pgBrowse.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardControl
        '
        Me.WizardControl.BackText = "< &Inapoi"
        Me.WizardControl.CancelText = "Cancel"
        Me.WizardControl.Controls.Add(Me.pgInFo)
        Me.WizardControl.Controls.Add(Me.pgFinish)
        Me.WizardControl.Controls.Add(Me.pgSelectImm)
        Me.WizardControl.Controls.Add(Me.pgReport)
        Me.WizardControl.Controls.Add(Me.pgSelectBuildsEntities)
        Me.WizardControl.Controls.Add(Me.pgSelectLandEntity)
        Me.WizardControl.Controls.Add(Me.pgBrowse)
        Me.WizardControl.HeaderImage = CType(resources.GetObject("WizardControl.HeaderImage"), System.Drawing.Image)
        Me.WizardControl.HelpText = "&Help"
        Me.WizardControl.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl.Name = "WizardControl"
        Me.WizardControl.NextText = "&Inainte >"
        Me.WizardControl.Pages.AddRange(New CustomControls.WizardPage() {Me.pgInFo, Me.pgBrowse, Me.pgSelectLandEntity, Me.pgSelectBuildsEntities, Me.pgReport, Me.pgSelectImm, Me.pgFinish})
        Me.WizardControl.Size = New System.Drawing.Size(490, 418)
        Me.WizardControl.TabIndex = 0
        Me.WizardControl.WelcomeImage = CType(resources.GetObject("WizardControl.WelcomeImage"), System.Drawing.Image)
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
        'pgSelectImm
        '
        Me.pgSelectImm.Controls.Add(Me.grpNewImmovable)
        Me.pgSelectImm.Controls.Add(Me.grpOverwrite)
        Me.pgSelectImm.Controls.Add(Me.rdNewImmovable)
        Me.pgSelectImm.Controls.Add(Me.rdOverwrite)
        Me.pgSelectImm.Description = "Selectati tipul de import al fisierului CP"
        Me.pgSelectImm.Location = New System.Drawing.Point(0, 0)
        Me.pgSelectImm.Name = "pgSelectImm"
        Me.pgSelectImm.Size = New System.Drawing.Size(428, 208)
        Me.pgSelectImm.TabIndex = 15
        Me.pgSelectImm.Title = "Selectati tipul de import"
        '
        'grpNewImmovable
        '
        Me.grpNewImmovable.Controls.Add(Me.txtTopoNo)
        Me.grpNewImmovable.Controls.Add(Me.Label4)
        Me.grpNewImmovable.Controls.Add(Me.cmbImmovabletype)
        Me.grpNewImmovable.Controls.Add(Me.lblImmovabletype)
        Me.grpNewImmovable.Controls.Add(Me.txtLandbookNumber)
        Me.grpNewImmovable.Controls.Add(Me.lblLandbookNumber)
        Me.grpNewImmovable.Controls.Add(Me.txtCadastralNumber)
        Me.grpNewImmovable.Controls.Add(Me.lblCadastralNumber)
        Me.grpNewImmovable.Location = New System.Drawing.Point(9, 226)
        Me.grpNewImmovable.Name = "grpNewImmovable"
        Me.grpNewImmovable.Size = New System.Drawing.Size(350, 127)
        Me.grpNewImmovable.TabIndex = 28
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Nr Topografic"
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
        Me.rdNewImmovable.Size = New System.Drawing.Size(108, 17)
        Me.rdNewImmovable.TabIndex = 25
        Me.rdNewImmovable.TabStop = True
        Me.rdNewImmovable.Text = "Creaza imobil nou"
        Me.rdNewImmovable.UseVisualStyleBackColor = True
        '
        'rdOverwrite
        '
        Me.rdOverwrite.AutoSize = True
        Me.rdOverwrite.Location = New System.Drawing.Point(12, 75)
        Me.rdOverwrite.Name = "rdOverwrite"
        Me.rdOverwrite.Size = New System.Drawing.Size(143, 17)
        Me.rdOverwrite.TabIndex = 24
        Me.rdOverwrite.TabStop = True
        Me.rdOverwrite.Text = "Suprascrie imobil existent"
        Me.rdOverwrite.UseVisualStyleBackColor = True
        '
        'pgReport
        '
        Me.pgReport.Controls.Add(Me.lstRaport)
        Me.pgReport.Controls.Add(Me.Label3)
        Me.pgReport.Description = "Lista poliliniilor selectate din fisierul DXF"
        Me.pgReport.Location = New System.Drawing.Point(0, 0)
        Me.pgReport.Name = "pgReport"
        Me.pgReport.Size = New System.Drawing.Size(428, 208)
        Me.pgReport.TabIndex = 14
        Me.pgReport.Title = "Raport selectie"
        '
        'lstRaport
        '
        Me.lstRaport.FormattingEnabled = True
        Me.lstRaport.Location = New System.Drawing.Point(12, 90)
        Me.lstRaport.Name = "lstRaport"
        Me.lstRaport.ScrollAlwaysVisible = True
        Me.lstRaport.Size = New System.Drawing.Size(282, 264)
        Me.lstRaport.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(13, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(185, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Au fost selectate urmatoarele poliliniii :"
        '
        'pgSelectBuildsEntities
        '
        Me.pgSelectBuildsEntities.Controls.Add(Me.Map2)
        Me.pgSelectBuildsEntities.Controls.Add(Me.ToolStrip2)
        Me.pgSelectBuildsEntities.Controls.Add(Me.txtNrConst)
        Me.pgSelectBuildsEntities.Controls.Add(Me.lblConst)
        Me.pgSelectBuildsEntities.Controls.Add(Me.cmdAsociate)
        Me.pgSelectBuildsEntities.Controls.Add(Me.lstEntities2)
        Me.pgSelectBuildsEntities.Controls.Add(Me.Label2)
        Me.pgSelectBuildsEntities.Location = New System.Drawing.Point(0, 0)
        Me.pgSelectBuildsEntities.Name = "pgSelectBuildsEntities"
        Me.pgSelectBuildsEntities.Size = New System.Drawing.Size(428, 208)
        Me.pgSelectBuildsEntities.TabIndex = 13
        Me.pgSelectBuildsEntities.Title = "Selectarea entitatilor asociate constructiilor"
        '
        'Map2
        '
        Me.Map2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Map2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Map2.ButtonIndex = GenerareCP.MapControl.ButtonsType.None
        Me.Map2.Filtered = False
        Me.Map2.Location = New System.Drawing.Point(174, 90)
        Me.Map2.Name = "Map2"
        Me.Map2.Rectangle = CType(resources.GetObject("Map2.Rectangle"), System.Drawing.RectangleF)
        Me.Map2.ShowEntityName = True
        Me.Map2.ShowPointNo = True
        Me.Map2.ShowRectangle = False
        Me.Map2.Size = New System.Drawing.Size(285, 244)
        Me.Map2.TabIndex = 9
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPanC, Me.cmdZoomInC, Me.cmdZoomOutC, Me.cmdZoomSelectedC})
        Me.ToolStrip2.Location = New System.Drawing.Point(174, 338)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(95, 25)
        Me.ToolStrip2.TabIndex = 8
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cmdPanC
        '
        Me.cmdPanC.CheckOnClick = True
        Me.cmdPanC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdPanC.Image = CType(resources.GetObject("cmdPanC.Image"), System.Drawing.Image)
        Me.cmdPanC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPanC.Name = "cmdPanC"
        Me.cmdPanC.Size = New System.Drawing.Size(23, 22)
        Me.cmdPanC.Text = "Pan"
        '
        'cmdZoomInC
        '
        Me.cmdZoomInC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdZoomInC.Image = CType(resources.GetObject("cmdZoomInC.Image"), System.Drawing.Image)
        Me.cmdZoomInC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdZoomInC.Name = "cmdZoomInC"
        Me.cmdZoomInC.Size = New System.Drawing.Size(23, 22)
        Me.cmdZoomInC.Text = "Zoom In"
        '
        'cmdZoomOutC
        '
        Me.cmdZoomOutC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdZoomOutC.Image = CType(resources.GetObject("cmdZoomOutC.Image"), System.Drawing.Image)
        Me.cmdZoomOutC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdZoomOutC.Name = "cmdZoomOutC"
        Me.cmdZoomOutC.Size = New System.Drawing.Size(23, 22)
        Me.cmdZoomOutC.Text = "Zoom Out"
        '
        'cmdZoomSelectedC
        '
        Me.cmdZoomSelectedC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdZoomSelectedC.Image = CType(resources.GetObject("cmdZoomSelectedC.Image"), System.Drawing.Image)
        Me.cmdZoomSelectedC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdZoomSelectedC.Name = "cmdZoomSelectedC"
        Me.cmdZoomSelectedC.Size = New System.Drawing.Size(23, 22)
        Me.cmdZoomSelectedC.Text = "Zoom Selected"
        '
        'txtNrConst
        '
        Me.txtNrConst.Location = New System.Drawing.Point(115, 343)
        Me.txtNrConst.Name = "txtNrConst"
        Me.txtNrConst.Size = New System.Drawing.Size(28, 20)
        Me.txtNrConst.TabIndex = 6
        '
        'lblConst
        '
        Me.lblConst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblConst.Location = New System.Drawing.Point(95, 344)
        Me.lblConst.Name = "lblConst"
        Me.lblConst.Size = New System.Drawing.Size(17, 19)
        Me.lblConst.TabIndex = 5
        Me.lblConst.Text = "C"
        '
        'cmdAsociate
        '
        Me.cmdAsociate.Location = New System.Drawing.Point(13, 342)
        Me.cmdAsociate.Name = "cmdAsociate"
        Me.cmdAsociate.Size = New System.Drawing.Size(75, 23)
        Me.cmdAsociate.TabIndex = 4
        Me.cmdAsociate.Text = "Asociaza"
        Me.cmdAsociate.UseVisualStyleBackColor = True
        '
        'lstEntities2
        '
        Me.lstEntities2.FormattingEnabled = True
        Me.lstEntities2.Location = New System.Drawing.Point(12, 90)
        Me.lstEntities2.Name = "lstEntities2"
        Me.lstEntities2.ScrollAlwaysVisible = True
        Me.lstEntities2.Size = New System.Drawing.Size(156, 251)
        Me.lstEntities2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(446, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Selectati polilinia corespunzatoare unei constructii (poliliniile au fost extrase " & _
            "din toate straturile)"
        '
        'pgSelectLandEntity
        '
        Me.pgSelectLandEntity.Controls.Add(Me.Map1)
        Me.pgSelectLandEntity.Controls.Add(Me.ToolStrip1)
        Me.pgSelectLandEntity.Controls.Add(Me.lstEntities)
        Me.pgSelectLandEntity.Controls.Add(Me.Label1)
        Me.pgSelectLandEntity.Controls.Add(Me.cmbLayers)
        Me.pgSelectLandEntity.Description = "Se va selecta entitatea care se va asocia terenului "
        Me.pgSelectLandEntity.Location = New System.Drawing.Point(0, 0)
        Me.pgSelectLandEntity.Name = "pgSelectLandEntity"
        Me.pgSelectLandEntity.Size = New System.Drawing.Size(428, 208)
        Me.pgSelectLandEntity.TabIndex = 12
        Me.pgSelectLandEntity.Title = "Selectarea entitatii asociate terenului"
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
        Me.Label1.Size = New System.Drawing.Size(268, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Selectati stratul corespunzator poliliniei asociat terenului"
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
        Me.pgBrowse.Size = New System.Drawing.Size(428, 208)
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
        'frmImportDXF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 418)
        Me.Controls.Add(Me.WizardControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportDXF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import din fisier DXF"
        Me.WizardControl.ResumeLayout(False)
        Me.pgSelectImm.ResumeLayout(False)
        Me.pgSelectImm.PerformLayout()
        Me.grpNewImmovable.ResumeLayout(False)
        Me.grpNewImmovable.PerformLayout()
        Me.grpOverwrite.ResumeLayout(False)
        Me.pgReport.ResumeLayout(False)
        Me.pgReport.PerformLayout()
        Me.pgSelectBuildsEntities.ResumeLayout(False)
        Me.pgSelectBuildsEntities.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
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
    Friend WithEvents pgSelectBuildsEntities As CustomControls.WizardPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPan As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoomSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtNrConst As System.Windows.Forms.TextBox
    Friend WithEvents lblConst As System.Windows.Forms.Label
    Friend WithEvents cmdAsociate As System.Windows.Forms.Button
    Friend WithEvents lstEntities2 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pgReport As CustomControls.WizardPage
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPanC As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoomInC As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoomOutC As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoomSelectedC As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstRaport As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Map2 As GenerareCP.MapControl
    Friend WithEvents Map1 As GenerareCP.MapControl
    Friend WithEvents pgFinish As CustomControls.WizardPage
    Friend WithEvents pgSelectImm As CustomControls.WizardPage
    Friend WithEvents grpOverwrite As System.Windows.Forms.GroupBox
    Friend WithEvents lstImmovables As System.Windows.Forms.ListBox
    Friend WithEvents rdNewImmovable As System.Windows.Forms.RadioButton
    Friend WithEvents rdOverwrite As System.Windows.Forms.RadioButton
    Friend WithEvents grpNewImmovable As System.Windows.Forms.GroupBox
    Friend WithEvents txtTopoNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbImmovabletype As System.Windows.Forms.ComboBox
    Friend WithEvents lblImmovabletype As System.Windows.Forms.Label
    Friend WithEvents txtLandbookNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLandbookNumber As System.Windows.Forms.Label
    Friend WithEvents txtCadastralNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCadastralNumber As System.Windows.Forms.Label
End Class
