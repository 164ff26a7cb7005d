Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tabPrincipal = New System.Windows.Forms.TabControl
        Me.pgFileInfo = New System.Windows.Forms.TabPage
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.grpPersons = New System.Windows.Forms.GroupBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.dgPersons = New System.Windows.Forms.DataGridView
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column32 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.lstBuildings = New System.Windows.Forms.ListBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.tlbPersons = New System.Windows.Forms.ToolStrip
        Me.btAddPerson = New System.Windows.Forms.ToolStripButton
        Me.btEditPerson = New System.Windows.Forms.ToolStripButton
        Me.btDelPerson = New System.Windows.Forms.ToolStripButton
        Me.btCancelPerson = New System.Windows.Forms.ToolStripButton
        Me.grpDeeds = New System.Windows.Forms.GroupBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.dgDeeds = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmbdeedtype = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.tlbDeeds = New System.Windows.Forms.ToolStrip
        Me.btAddDeed = New System.Windows.Forms.ToolStripButton
        Me.btEditDeed = New System.Windows.Forms.ToolStripButton
        Me.btDelDeed = New System.Windows.Forms.ToolStripButton
        Me.btCancelDeed = New System.Windows.Forms.ToolStripButton
        Me.cmbOperationType = New System.Windows.Forms.ComboBox
        Me.lblOperationType = New System.Windows.Forms.Label
        Me.txtLicenseNumber = New System.Windows.Forms.TextBox
        Me.lblLicenseNumber = New System.Windows.Forms.Label
        Me.txtLicensedName = New System.Windows.Forms.TextBox
        Me.lblLicensedName = New System.Windows.Forms.Label
        Me.pgFileImmovables = New System.Windows.Forms.TabPage
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.grpImmovable = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lstImmovables = New System.Windows.Forms.ListBox
        Me.mnuImmovables = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuExportDXF = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.tlbImobile = New System.Windows.Forms.ToolStrip
        Me.btAddImmovable = New System.Windows.Forms.ToolStripButton
        Me.btEditImmovable = New System.Windows.Forms.ToolStripButton
        Me.btDelImmovable = New System.Windows.Forms.ToolStripButton
        Me.btCancelImmovable = New System.Windows.Forms.ToolStripButton
        Me.tabOptions = New System.Windows.Forms.TabControl
        Me.pgCoords = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lstEntities = New System.Windows.Forms.ListBox
        Me.mnuEntities = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportPolilinieDinDXFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportPolilinieInDXFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.toolbarCoordGrid = New System.Windows.Forms.ToolStrip
        Me.btAddEntity = New System.Windows.Forms.ToolStripDropDownButton
        Me.AdaugaConstructieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdaugaTerenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btEditEntity = New System.Windows.Forms.ToolStripDropDownButton
        Me.EditeazaDenumireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditeazaCoordonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btDelEntity = New System.Windows.Forms.ToolStripButton
        Me.btExitEntity = New System.Windows.Forms.ToolStripButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.dgCoords = New System.Windows.Forms.DataGridView
        Me.cNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblNrTopo = New System.Windows.Forms.Label
        Me.txtTopoNo = New System.Windows.Forms.TextBox
        Me.txtImmovableType = New System.Windows.Forms.TextBox
        Me.lblImmovabletype = New System.Windows.Forms.Label
        Me.txtLandbookNumber = New System.Windows.Forms.TextBox
        Me.lblLandbookNumber = New System.Windows.Forms.Label
        Me.txtCadastralNumber = New System.Windows.Forms.TextBox
        Me.lblCadastralNumber = New System.Windows.Forms.Label
        Me.pgTextual = New System.Windows.Forms.TabPage
        Me.tableLayoutApproval = New System.Windows.Forms.TableLayoutPanel
        Me.grpTechWork = New System.Windows.Forms.GroupBox
        Me.txtTechIssuedBy = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTechApprovalDate = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTechApprovalNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTechPurpose = New System.Windows.Forms.TextBox
        Me.lblTechPurpose = New System.Windows.Forms.Label
        Me.txtTechName = New System.Windows.Forms.TextBox
        Me.lblTechName = New System.Windows.Forms.Label
        Me.txtTechBeneficiary = New System.Windows.Forms.TextBox
        Me.lblTechBeneficiary = New System.Windows.Forms.Label
        Me.txtTechExecutant = New System.Windows.Forms.TextBox
        Me.lblTechExecutant = New System.Windows.Forms.Label
        Me.cmdEditApproval = New System.Windows.Forms.Button
        Me.txtTechArea = New System.Windows.Forms.TextBox
        Me.lblTechArea = New System.Windows.Forms.Label
        Me.tabLayoutParcelBuildings = New System.Windows.Forms.TableLayoutPanel
        Me.grpParcels = New System.Windows.Forms.GroupBox
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.tlbParcels = New System.Windows.Forms.ToolStrip
        Me.btAddParcel = New System.Windows.Forms.ToolStripButton
        Me.btEditParcel = New System.Windows.Forms.ToolStripButton
        Me.btDelParcel = New System.Windows.Forms.ToolStripButton
        Me.dgParcels = New System.Windows.Forms.DataGridView
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column22 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.USECATEGORY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtLegalParcelsArea = New System.Windows.Forms.TextBox
        Me.txtTotalParcelsArea = New System.Windows.Forms.TextBox
        Me.lblLegalParcelsArea = New System.Windows.Forms.Label
        Me.lblTotalParcelsArea = New System.Windows.Forms.Label
        Me.grpBuildings = New System.Windows.Forms.GroupBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.tlbBuildings = New System.Windows.Forms.ToolStrip
        Me.btAddBuilding = New System.Windows.Forms.ToolStripButton
        Me.btEditBuilding = New System.Windows.Forms.ToolStripButton
        Me.btDelBuilding = New System.Windows.Forms.ToolStripButton
        Me.btCancelBuilding = New System.Windows.Forms.ToolStripButton
        Me.dgBuildings = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column36 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDestCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LEVELSNO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IUNO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TAXVALUE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NOTES = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtLegalBuildingsArea = New System.Windows.Forms.TextBox
        Me.txtTotalBuildingsArea = New System.Windows.Forms.TextBox
        Me.lblLegalBuildingsArea = New System.Windows.Forms.Label
        Me.lblTotalBuildingsArea = New System.Windows.Forms.Label
        Me.grpAddress = New System.Windows.Forms.GroupBox
        Me.cmdImmAddress = New System.Windows.Forms.Button
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.pgIndUnit = New System.Windows.Forms.TabPage
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer
        Me.grpIndividualUnit = New System.Windows.Forms.GroupBox
        Me.dgIndividualUnit = New System.Windows.Forms.DataGridView
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSupConst = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSupUtila = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cboLANDDIVISIONTYPE = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cboCommonPartsType = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tlbIndividualUnit = New System.Windows.Forms.ToolStrip
        Me.btAddIndUnit = New System.Windows.Forms.ToolStripButton
        Me.btEditIndUnit = New System.Windows.Forms.ToolStripButton
        Me.btDelIndUnit = New System.Windows.Forms.ToolStripButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtCommonParts = New System.Windows.Forms.TextBox
        Me.tlbCommonParts = New System.Windows.Forms.ToolStrip
        Me.btEditCommonParts = New System.Windows.Forms.ToolStripButton
        Me.grpIndUnitBuildings = New System.Windows.Forms.GroupBox
        Me.VIEWMAP = New GenerareCP.MapControl(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblScaleLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblScaleValue = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblCoordinatesValue = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblInfoStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.tlbMapControls = New System.Windows.Forms.ToolStrip
        Me.btMapSelect = New System.Windows.Forms.ToolStripButton
        Me.btMapPan = New System.Windows.Forms.ToolStripButton
        Me.btMapZoomIn = New System.Windows.Forms.ToolStripButton
        Me.btMapZoomOut = New System.Windows.Forms.ToolStripButton
        Me.btMapZoomExtent = New System.Windows.Forms.ToolStripButton
        Me.btViewTextual = New System.Windows.Forms.ToolStripButton
        Me.btMapMeasure = New System.Windows.Forms.ToolStripButton
        Me.tlbchkPoint = New System.Windows.Forms.ToolStripButton
        Me.tlbchkEntity = New System.Windows.Forms.ToolStripButton
        Me.tlbchkTopology = New System.Windows.Forms.ToolStripButton
        Me.tlbCleanSelection = New System.Windows.Forms.ToolStripButton
        Me.tlbCleanFilter = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FisierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FisierNouToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.DeschideFisierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportDXFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportCPV1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalveazaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalveazaCaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmSalvareTemporara = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDeschideSalvareTemporara = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.IesireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VizualizareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedesenareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InverseazaXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Stereo30BucurestiStereo1970RomaniaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptiuniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetariToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ValidareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AjutorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AjutorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InformatiiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator
        Me.DespreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActualizareVersiuneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.popupCoordonate = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuInserareCoord = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopiazaCoor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStergePctCoor = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tabPrincipal.SuspendLayout()
        Me.pgFileInfo.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.grpPersons.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.dgPersons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.tlbPersons.SuspendLayout()
        Me.grpDeeds.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.dgDeeds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.tlbDeeds.SuspendLayout()
        Me.pgFileImmovables.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.grpImmovable.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.mnuImmovables.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.tlbImobile.SuspendLayout()
        Me.tabOptions.SuspendLayout()
        Me.pgCoords.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.mnuEntities.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.toolbarCoordGrid.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dgCoords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.pgTextual.SuspendLayout()
        Me.tableLayoutApproval.SuspendLayout()
        Me.grpTechWork.SuspendLayout()
        Me.tabLayoutParcelBuildings.SuspendLayout()
        Me.grpParcels.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.tlbParcels.SuspendLayout()
        CType(Me.dgParcels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBuildings.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.tlbBuildings.SuspendLayout()
        CType(Me.dgBuildings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAddress.SuspendLayout()
        Me.pgIndUnit.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.grpIndividualUnit.SuspendLayout()
        CType(Me.dgIndividualUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlbIndividualUnit.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tlbCommonParts.SuspendLayout()
        Me.grpIndUnitBuildings.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.tlbMapControls.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.popupCoordonate.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tabPrincipal)
        Me.SplitContainer1.Panel1MinSize = 320
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.VIEWMAP)
        Me.SplitContainer1.Panel2.Controls.Add(Me.StatusStrip1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tlbMapControls)
        Me.SplitContainer1.Size = New System.Drawing.Size(1016, 717)
        Me.SplitContainer1.SplitterDistance = 393
        Me.SplitContainer1.SplitterWidth = 7
        Me.SplitContainer1.TabIndex = 0
        '
        'tabPrincipal
        '
        Me.tabPrincipal.Controls.Add(Me.pgFileInfo)
        Me.tabPrincipal.Controls.Add(Me.pgFileImmovables)
        Me.tabPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tabPrincipal.Name = "tabPrincipal"
        Me.tabPrincipal.SelectedIndex = 0
        Me.tabPrincipal.Size = New System.Drawing.Size(391, 715)
        Me.tabPrincipal.TabIndex = 1
        '
        'pgFileInfo
        '
        Me.pgFileInfo.Controls.Add(Me.SplitContainer2)
        Me.pgFileInfo.Controls.Add(Me.cmbOperationType)
        Me.pgFileInfo.Controls.Add(Me.lblOperationType)
        Me.pgFileInfo.Controls.Add(Me.txtLicenseNumber)
        Me.pgFileInfo.Controls.Add(Me.lblLicenseNumber)
        Me.pgFileInfo.Controls.Add(Me.txtLicensedName)
        Me.pgFileInfo.Controls.Add(Me.lblLicensedName)
        Me.pgFileInfo.Location = New System.Drawing.Point(4, 22)
        Me.pgFileInfo.Name = "pgFileInfo"
        Me.pgFileInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.pgFileInfo.Size = New System.Drawing.Size(383, 689)
        Me.pgFileInfo.TabIndex = 0
        Me.pgFileInfo.Text = "Informatii fisier"
        Me.pgFileInfo.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 119)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.grpPersons)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.grpDeeds)
        Me.SplitContainer2.Size = New System.Drawing.Size(382, 570)
        Me.SplitContainer2.SplitterDistance = 285
        Me.SplitContainer2.TabIndex = 10
        '
        'grpPersons
        '
        Me.grpPersons.Controls.Add(Me.Panel8)
        Me.grpPersons.Controls.Add(Me.Panel9)
        Me.grpPersons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpPersons.Location = New System.Drawing.Point(0, 0)
        Me.grpPersons.Name = "grpPersons"
        Me.grpPersons.Size = New System.Drawing.Size(380, 283)
        Me.grpPersons.TabIndex = 3
        Me.grpPersons.TabStop = False
        Me.grpPersons.Text = "Titulari/Persoane"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.dgPersons)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 16)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(374, 236)
        Me.Panel8.TabIndex = 2
        '
        'dgPersons
        '
        Me.dgPersons.AllowUserToAddRows = False
        Me.dgPersons.AllowUserToDeleteRows = False
        Me.dgPersons.AutoGenerateColumns = False
        Me.dgPersons.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPersons.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgPersons.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPersons.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column28, Me.Column29, Me.Column30, Me.Column31, Me.Column32})
        Me.dgPersons.DataSource = Me.lstBuildings.CustomTabOffsets
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgPersons.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgPersons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgPersons.Location = New System.Drawing.Point(0, 0)
        Me.dgPersons.Name = "dgPersons"
        Me.dgPersons.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPersons.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgPersons.RowHeadersWidth = 10
        Me.dgPersons.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPersons.Size = New System.Drawing.Size(374, 236)
        Me.dgPersons.TabIndex = 0
        '
        'Column28
        '
        Me.Column28.DataPropertyName = "FIRSTNAME"
        Me.Column28.HeaderText = "Nume/Denumire"
        Me.Column28.Name = "Column28"
        Me.Column28.ReadOnly = True
        '
        'Column29
        '
        Me.Column29.DataPropertyName = "FATHERINITIAL"
        Me.Column29.HeaderText = "Initiala"
        Me.Column29.Name = "Column29"
        Me.Column29.ReadOnly = True
        Me.Column29.Width = 40
        '
        'Column30
        '
        Me.Column30.DataPropertyName = "LASTNAME"
        Me.Column30.HeaderText = "Prenume"
        Me.Column30.Name = "Column30"
        Me.Column30.ReadOnly = True
        '
        'Column31
        '
        Me.Column31.DataPropertyName = "IDCODE"
        Me.Column31.HeaderText = "CNP/SIRUES"
        Me.Column31.Name = "Column31"
        Me.Column31.ReadOnly = True
        '
        'Column32
        '
        Me.Column32.DataPropertyName = "ISPHYSICAL"
        Me.Column32.HeaderText = "Tip Persoana"
        Me.Column32.Name = "Column32"
        Me.Column32.ReadOnly = True
        Me.Column32.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'lstBuildings
        '
        Me.lstBuildings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstBuildings.FormattingEnabled = True
        Me.lstBuildings.Location = New System.Drawing.Point(6, 16)
        Me.lstBuildings.Name = "lstBuildings"
        Me.lstBuildings.ScrollAlwaysVisible = True
        Me.lstBuildings.Size = New System.Drawing.Size(347, 108)
        Me.lstBuildings.TabIndex = 25
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.tlbPersons)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(3, 252)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(374, 28)
        Me.Panel9.TabIndex = 1
        '
        'tlbPersons
        '
        Me.tlbPersons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tlbPersons.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbPersons.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAddPerson, Me.btEditPerson, Me.btDelPerson, Me.btCancelPerson})
        Me.tlbPersons.Location = New System.Drawing.Point(0, 3)
        Me.tlbPersons.Name = "tlbPersons"
        Me.tlbPersons.Size = New System.Drawing.Size(374, 25)
        Me.tlbPersons.TabIndex = 0
        Me.tlbPersons.Text = "ToolStrip3"
        '
        'btAddPerson
        '
        Me.btAddPerson.Image = CType(resources.GetObject("btAddPerson.Image"), System.Drawing.Image)
        Me.btAddPerson.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAddPerson.Name = "btAddPerson"
        Me.btAddPerson.Size = New System.Drawing.Size(68, 22)
        Me.btAddPerson.Text = "Adauga"
        '
        'btEditPerson
        '
        Me.btEditPerson.Image = CType(resources.GetObject("btEditPerson.Image"), System.Drawing.Image)
        Me.btEditPerson.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditPerson.Name = "btEditPerson"
        Me.btEditPerson.Size = New System.Drawing.Size(70, 22)
        Me.btEditPerson.Text = "Editeaza"
        '
        'btDelPerson
        '
        Me.btDelPerson.Image = CType(resources.GetObject("btDelPerson.Image"), System.Drawing.Image)
        Me.btDelPerson.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDelPerson.Name = "btDelPerson"
        Me.btDelPerson.Size = New System.Drawing.Size(60, 22)
        Me.btDelPerson.Text = "Sterge"
        '
        'btCancelPerson
        '
        Me.btCancelPerson.Image = CType(resources.GetObject("btCancelPerson.Image"), System.Drawing.Image)
        Me.btCancelPerson.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelPerson.Name = "btCancelPerson"
        Me.btCancelPerson.Size = New System.Drawing.Size(71, 22)
        Me.btCancelPerson.Text = "Renunta"
        Me.btCancelPerson.Visible = False
        '
        'grpDeeds
        '
        Me.grpDeeds.Controls.Add(Me.Panel10)
        Me.grpDeeds.Controls.Add(Me.Panel11)
        Me.grpDeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpDeeds.Location = New System.Drawing.Point(0, 0)
        Me.grpDeeds.Name = "grpDeeds"
        Me.grpDeeds.Size = New System.Drawing.Size(380, 279)
        Me.grpDeeds.TabIndex = 3
        Me.grpDeeds.TabStop = False
        Me.grpDeeds.Text = "Documente"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.dgDeeds)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 16)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(374, 232)
        Me.Panel10.TabIndex = 2
        '
        'dgDeeds
        '
        Me.dgDeeds.AllowUserToAddRows = False
        Me.dgDeeds.AllowUserToDeleteRows = False
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDeeds.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.dgDeeds.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDeeds.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.cmbdeedtype, Me.Column33})
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDeeds.DefaultCellStyle = DataGridViewCellStyle38
        Me.dgDeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDeeds.Location = New System.Drawing.Point(0, 0)
        Me.dgDeeds.Name = "dgDeeds"
        Me.dgDeeds.ReadOnly = True
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDeeds.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.dgDeeds.RowHeadersWidth = 10
        Me.dgDeeds.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDeeds.Size = New System.Drawing.Size(374, 232)
        Me.dgDeeds.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "DEEDNUMBER"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Numar"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DEEDDATE"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'cmbdeedtype
        '
        Me.cmbdeedtype.DataPropertyName = "DEEDTYPE"
        Me.cmbdeedtype.HeaderText = "Tip"
        Me.cmbdeedtype.Name = "cmbdeedtype"
        Me.cmbdeedtype.ReadOnly = True
        Me.cmbdeedtype.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cmbdeedtype.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Column33
        '
        Me.Column33.DataPropertyName = "AUTHORITY"
        Me.Column33.HeaderText = "Autoritate emitenta"
        Me.Column33.Name = "Column33"
        Me.Column33.ReadOnly = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.tlbDeeds)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel11.Location = New System.Drawing.Point(3, 248)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(374, 28)
        Me.Panel11.TabIndex = 1
        '
        'tlbDeeds
        '
        Me.tlbDeeds.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tlbDeeds.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbDeeds.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAddDeed, Me.btEditDeed, Me.btDelDeed, Me.btCancelDeed})
        Me.tlbDeeds.Location = New System.Drawing.Point(0, 3)
        Me.tlbDeeds.Name = "tlbDeeds"
        Me.tlbDeeds.Size = New System.Drawing.Size(374, 25)
        Me.tlbDeeds.TabIndex = 0
        Me.tlbDeeds.Text = "ToolStrip4"
        '
        'btAddDeed
        '
        Me.btAddDeed.Image = CType(resources.GetObject("btAddDeed.Image"), System.Drawing.Image)
        Me.btAddDeed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAddDeed.Name = "btAddDeed"
        Me.btAddDeed.Size = New System.Drawing.Size(68, 22)
        Me.btAddDeed.Text = "Adauga"
        '
        'btEditDeed
        '
        Me.btEditDeed.Image = CType(resources.GetObject("btEditDeed.Image"), System.Drawing.Image)
        Me.btEditDeed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditDeed.Name = "btEditDeed"
        Me.btEditDeed.Size = New System.Drawing.Size(70, 22)
        Me.btEditDeed.Text = "Editeaza"
        '
        'btDelDeed
        '
        Me.btDelDeed.Image = CType(resources.GetObject("btDelDeed.Image"), System.Drawing.Image)
        Me.btDelDeed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDelDeed.Name = "btDelDeed"
        Me.btDelDeed.Size = New System.Drawing.Size(60, 22)
        Me.btDelDeed.Text = "Sterge"
        '
        'btCancelDeed
        '
        Me.btCancelDeed.Image = CType(resources.GetObject("btCancelDeed.Image"), System.Drawing.Image)
        Me.btCancelDeed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelDeed.Name = "btCancelDeed"
        Me.btCancelDeed.Size = New System.Drawing.Size(71, 22)
        Me.btCancelDeed.Text = "Renunta"
        Me.btCancelDeed.Visible = False
        '
        'cmbOperationType
        '
        Me.cmbOperationType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOperationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperationType.FormattingEnabled = True
        Me.cmbOperationType.Location = New System.Drawing.Point(93, 6)
        Me.cmbOperationType.Name = "cmbOperationType"
        Me.cmbOperationType.Size = New System.Drawing.Size(281, 21)
        Me.cmbOperationType.TabIndex = 9
        '
        'lblOperationType
        '
        Me.lblOperationType.AutoSize = True
        Me.lblOperationType.Location = New System.Drawing.Point(7, 9)
        Me.lblOperationType.Name = "lblOperationType"
        Me.lblOperationType.Size = New System.Drawing.Size(77, 13)
        Me.lblOperationType.TabIndex = 8
        Me.lblOperationType.Text = "Tip Operatiune"
        '
        'txtLicenseNumber
        '
        Me.txtLicenseNumber.Location = New System.Drawing.Point(91, 74)
        Me.txtLicenseNumber.Name = "txtLicenseNumber"
        Me.txtLicenseNumber.ReadOnly = True
        Me.txtLicenseNumber.Size = New System.Drawing.Size(210, 20)
        Me.txtLicenseNumber.TabIndex = 7
        '
        'lblLicenseNumber
        '
        Me.lblLicenseNumber.AutoSize = True
        Me.lblLicenseNumber.Location = New System.Drawing.Point(6, 77)
        Me.lblLicenseNumber.Name = "lblLicenseNumber"
        Me.lblLicenseNumber.Size = New System.Drawing.Size(74, 13)
        Me.lblLicenseNumber.TabIndex = 6
        Me.lblLicenseNumber.Text = "Serie autorizat"
        '
        'txtLicensedName
        '
        Me.txtLicensedName.Location = New System.Drawing.Point(91, 49)
        Me.txtLicensedName.Name = "txtLicensedName"
        Me.txtLicensedName.ReadOnly = True
        Me.txtLicensedName.Size = New System.Drawing.Size(210, 20)
        Me.txtLicensedName.TabIndex = 5
        '
        'lblLicensedName
        '
        Me.lblLicensedName.AutoSize = True
        Me.lblLicensedName.Location = New System.Drawing.Point(6, 52)
        Me.lblLicensedName.Name = "lblLicensedName"
        Me.lblLicensedName.Size = New System.Drawing.Size(78, 13)
        Me.lblLicensedName.TabIndex = 4
        Me.lblLicensedName.Text = "Nume autorizat"
        '
        'pgFileImmovables
        '
        Me.pgFileImmovables.Controls.Add(Me.SplitContainer3)
        Me.pgFileImmovables.Location = New System.Drawing.Point(4, 22)
        Me.pgFileImmovables.Name = "pgFileImmovables"
        Me.pgFileImmovables.Padding = New System.Windows.Forms.Padding(3)
        Me.pgFileImmovables.Size = New System.Drawing.Size(383, 689)
        Me.pgFileImmovables.TabIndex = 1
        Me.pgFileImmovables.Text = "Imobile"
        Me.pgFileImmovables.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.grpImmovable)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.tabOptions)
        Me.SplitContainer3.Size = New System.Drawing.Size(377, 683)
        Me.SplitContainer3.SplitterDistance = 154
        Me.SplitContainer3.TabIndex = 3
        '
        'grpImmovable
        '
        Me.grpImmovable.Controls.Add(Me.Panel1)
        Me.grpImmovable.Controls.Add(Me.Panel7)
        Me.grpImmovable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpImmovable.Location = New System.Drawing.Point(0, 0)
        Me.grpImmovable.Name = "grpImmovable"
        Me.grpImmovable.Size = New System.Drawing.Size(375, 152)
        Me.grpImmovable.TabIndex = 2
        Me.grpImmovable.TabStop = False
        Me.grpImmovable.Text = "Lista Imobile"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lstImmovables)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(369, 105)
        Me.Panel1.TabIndex = 2
        '
        'lstImmovables
        '
        Me.lstImmovables.ContextMenuStrip = Me.mnuImmovables
        Me.lstImmovables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstImmovables.FormattingEnabled = True
        Me.lstImmovables.Location = New System.Drawing.Point(0, 0)
        Me.lstImmovables.Name = "lstImmovables"
        Me.lstImmovables.ScrollAlwaysVisible = True
        Me.lstImmovables.Size = New System.Drawing.Size(369, 95)
        Me.lstImmovables.TabIndex = 0
        '
        'mnuImmovables
        '
        Me.mnuImmovables.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExportDXF})
        Me.mnuImmovables.Name = "mnuImmovables"
        Me.mnuImmovables.Size = New System.Drawing.Size(185, 26)
        '
        'mnuExportDXF
        '
        Me.mnuExportDXF.Name = "mnuExportDXF"
        Me.mnuExportDXF.Size = New System.Drawing.Size(184, 22)
        Me.mnuExportDXF.Text = "Exporta DXF imobilul"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.tlbImobile)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(3, 121)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(369, 28)
        Me.Panel7.TabIndex = 1
        '
        'tlbImobile
        '
        Me.tlbImobile.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tlbImobile.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbImobile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAddImmovable, Me.btEditImmovable, Me.btDelImmovable, Me.btCancelImmovable})
        Me.tlbImobile.Location = New System.Drawing.Point(0, 3)
        Me.tlbImobile.Name = "tlbImobile"
        Me.tlbImobile.Size = New System.Drawing.Size(369, 25)
        Me.tlbImobile.TabIndex = 0
        Me.tlbImobile.Text = "ToolStrip2"
        '
        'btAddImmovable
        '
        Me.btAddImmovable.Image = CType(resources.GetObject("btAddImmovable.Image"), System.Drawing.Image)
        Me.btAddImmovable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAddImmovable.Name = "btAddImmovable"
        Me.btAddImmovable.Size = New System.Drawing.Size(68, 22)
        Me.btAddImmovable.Text = "Adauga"
        '
        'btEditImmovable
        '
        Me.btEditImmovable.Image = CType(resources.GetObject("btEditImmovable.Image"), System.Drawing.Image)
        Me.btEditImmovable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditImmovable.Name = "btEditImmovable"
        Me.btEditImmovable.Size = New System.Drawing.Size(70, 22)
        Me.btEditImmovable.Text = "Editeaza"
        '
        'btDelImmovable
        '
        Me.btDelImmovable.Image = CType(resources.GetObject("btDelImmovable.Image"), System.Drawing.Image)
        Me.btDelImmovable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDelImmovable.Name = "btDelImmovable"
        Me.btDelImmovable.Size = New System.Drawing.Size(60, 22)
        Me.btDelImmovable.Text = "Sterge"
        '
        'btCancelImmovable
        '
        Me.btCancelImmovable.Image = CType(resources.GetObject("btCancelImmovable.Image"), System.Drawing.Image)
        Me.btCancelImmovable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelImmovable.Name = "btCancelImmovable"
        Me.btCancelImmovable.Size = New System.Drawing.Size(71, 22)
        Me.btCancelImmovable.Text = "Renunta"
        Me.btCancelImmovable.Visible = False
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.pgCoords)
        Me.tabOptions.Controls.Add(Me.pgTextual)
        Me.tabOptions.Controls.Add(Me.pgIndUnit)
        Me.tabOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabOptions.Location = New System.Drawing.Point(0, 0)
        Me.tabOptions.Multiline = True
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(375, 523)
        Me.tabOptions.TabIndex = 3
        '
        'pgCoords
        '
        Me.pgCoords.Controls.Add(Me.TableLayoutPanel1)
        Me.pgCoords.Location = New System.Drawing.Point(4, 22)
        Me.pgCoords.Name = "pgCoords"
        Me.pgCoords.Padding = New System.Windows.Forms.Padding(3)
        Me.pgCoords.Size = New System.Drawing.Size(367, 497)
        Me.pgCoords.TabIndex = 0
        Me.pgCoords.Text = "Date Grafice"
        Me.pgCoords.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(361, 491)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(355, 144)
        Me.Panel2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(355, 144)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Entitati"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lstEntities)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(349, 97)
        Me.Panel5.TabIndex = 2
        '
        'lstEntities
        '
        Me.lstEntities.ContextMenuStrip = Me.mnuEntities
        Me.lstEntities.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstEntities.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEntities.FormattingEnabled = True
        Me.lstEntities.ItemHeight = 15
        Me.lstEntities.Location = New System.Drawing.Point(0, 0)
        Me.lstEntities.Name = "lstEntities"
        Me.lstEntities.ScrollAlwaysVisible = True
        Me.lstEntities.Size = New System.Drawing.Size(349, 94)
        Me.lstEntities.TabIndex = 0
        '
        'mnuEntities
        '
        Me.mnuEntities.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFilter, Me.mnuSelect, Me.mnuSelectZoom, Me.ImportPolilinieDinDXFToolStripMenuItem, Me.ExportPolilinieInDXFToolStripMenuItem})
        Me.mnuEntities.Name = "mnuEntities"
        Me.mnuEntities.Size = New System.Drawing.Size(200, 114)
        '
        'mnuFilter
        '
        Me.mnuFilter.Image = CType(resources.GetObject("mnuFilter.Image"), System.Drawing.Image)
        Me.mnuFilter.Name = "mnuFilter"
        Me.mnuFilter.Size = New System.Drawing.Size(199, 22)
        Me.mnuFilter.Text = "Filtreaza"
        '
        'mnuSelect
        '
        Me.mnuSelect.Image = CType(resources.GetObject("mnuSelect.Image"), System.Drawing.Image)
        Me.mnuSelect.Name = "mnuSelect"
        Me.mnuSelect.Size = New System.Drawing.Size(199, 22)
        Me.mnuSelect.Text = "Selecteaza"
        '
        'mnuSelectZoom
        '
        Me.mnuSelectZoom.Image = CType(resources.GetObject("mnuSelectZoom.Image"), System.Drawing.Image)
        Me.mnuSelectZoom.Name = "mnuSelectZoom"
        Me.mnuSelectZoom.Size = New System.Drawing.Size(199, 22)
        Me.mnuSelectZoom.Text = "Selecteaza si Centreaza"
        '
        'ImportPolilinieDinDXFToolStripMenuItem
        '
        Me.ImportPolilinieDinDXFToolStripMenuItem.Name = "ImportPolilinieDinDXFToolStripMenuItem"
        Me.ImportPolilinieDinDXFToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ImportPolilinieDinDXFToolStripMenuItem.Text = "Import polilinie din DXF"
        '
        'ExportPolilinieInDXFToolStripMenuItem
        '
        Me.ExportPolilinieInDXFToolStripMenuItem.Name = "ExportPolilinieInDXFToolStripMenuItem"
        Me.ExportPolilinieInDXFToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ExportPolilinieInDXFToolStripMenuItem.Text = "Export polilinie in DXF"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.toolbarCoordGrid)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(3, 113)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(349, 28)
        Me.Panel4.TabIndex = 1
        '
        'toolbarCoordGrid
        '
        Me.toolbarCoordGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.toolbarCoordGrid.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolbarCoordGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAddEntity, Me.btEditEntity, Me.btDelEntity, Me.btExitEntity})
        Me.toolbarCoordGrid.Location = New System.Drawing.Point(0, 3)
        Me.toolbarCoordGrid.Name = "toolbarCoordGrid"
        Me.toolbarCoordGrid.Size = New System.Drawing.Size(349, 25)
        Me.toolbarCoordGrid.TabIndex = 0
        Me.toolbarCoordGrid.Text = "ToolStrip2"
        '
        'btAddEntity
        '
        Me.btAddEntity.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdaugaConstructieToolStripMenuItem, Me.AdaugaTerenToolStripMenuItem})
        Me.btAddEntity.Image = CType(resources.GetObject("btAddEntity.Image"), System.Drawing.Image)
        Me.btAddEntity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAddEntity.Name = "btAddEntity"
        Me.btAddEntity.Size = New System.Drawing.Size(77, 22)
        Me.btAddEntity.Text = "Adauga"
        '
        'AdaugaConstructieToolStripMenuItem
        '
        Me.AdaugaConstructieToolStripMenuItem.Name = "AdaugaConstructieToolStripMenuItem"
        Me.AdaugaConstructieToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AdaugaConstructieToolStripMenuItem.Text = "Adauga Constructie"
        '
        'AdaugaTerenToolStripMenuItem
        '
        Me.AdaugaTerenToolStripMenuItem.Name = "AdaugaTerenToolStripMenuItem"
        Me.AdaugaTerenToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AdaugaTerenToolStripMenuItem.Text = "Adauga Teren"
        '
        'btEditEntity
        '
        Me.btEditEntity.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditeazaDenumireToolStripMenuItem, Me.EditeazaCoordonateToolStripMenuItem})
        Me.btEditEntity.Image = CType(resources.GetObject("btEditEntity.Image"), System.Drawing.Image)
        Me.btEditEntity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditEntity.Name = "btEditEntity"
        Me.btEditEntity.Size = New System.Drawing.Size(79, 22)
        Me.btEditEntity.Text = "Editeaza"
        '
        'EditeazaDenumireToolStripMenuItem
        '
        Me.EditeazaDenumireToolStripMenuItem.Name = "EditeazaDenumireToolStripMenuItem"
        Me.EditeazaDenumireToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.EditeazaDenumireToolStripMenuItem.Text = "Editeaza Denumire"
        '
        'EditeazaCoordonateToolStripMenuItem
        '
        Me.EditeazaCoordonateToolStripMenuItem.Name = "EditeazaCoordonateToolStripMenuItem"
        Me.EditeazaCoordonateToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.EditeazaCoordonateToolStripMenuItem.Text = "Editeaza Coordonate"
        '
        'btDelEntity
        '
        Me.btDelEntity.Image = CType(resources.GetObject("btDelEntity.Image"), System.Drawing.Image)
        Me.btDelEntity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDelEntity.Name = "btDelEntity"
        Me.btDelEntity.Size = New System.Drawing.Size(60, 22)
        Me.btDelEntity.Text = "Sterge"
        '
        'btExitEntity
        '
        Me.btExitEntity.Image = CType(resources.GetObject("btExitEntity.Image"), System.Drawing.Image)
        Me.btExitEntity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExitEntity.Name = "btExitEntity"
        Me.btExitEntity.Size = New System.Drawing.Size(71, 22)
        Me.btExitEntity.Text = "Renunta"
        Me.btExitEntity.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 153)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(355, 335)
        Me.Panel3.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.dgCoords)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(355, 213)
        Me.Panel6.TabIndex = 2
        '
        'dgCoords
        '
        Me.dgCoords.AllowUserToResizeRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgCoords.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgCoords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCoords.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cNr, Me.cX, Me.cY})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgCoords.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgCoords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCoords.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgCoords.Location = New System.Drawing.Point(0, 0)
        Me.dgCoords.Name = "dgCoords"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgCoords.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgCoords.RowHeadersWidth = 15
        Me.dgCoords.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgCoords.RowTemplate.Height = 20
        Me.dgCoords.ShowCellErrors = False
        Me.dgCoords.ShowCellToolTips = False
        Me.dgCoords.ShowEditingIcon = False
        Me.dgCoords.ShowRowErrors = False
        Me.dgCoords.Size = New System.Drawing.Size(355, 213)
        Me.dgCoords.TabIndex = 0
        '
        'cNr
        '
        Me.cNr.DataPropertyName = "NO"
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cNr.DefaultCellStyle = DataGridViewCellStyle6
        Me.cNr.HeaderText = "Nr."
        Me.cNr.Name = "cNr"
        Me.cNr.ReadOnly = True
        Me.cNr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNr.ToolTipText = "Numarul punctului"
        Me.cNr.Width = 40
        '
        'cX
        '
        Me.cX.DataPropertyName = "X"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.NullValue = "0.000"
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cX.DefaultCellStyle = DataGridViewCellStyle18
        Me.cX.HeaderText = "Nord"
        Me.cX.Name = "cX"
        Me.cX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cX.ToolTipText = "Coordonata X a punctului"
        Me.cX.Width = 80
        '
        'cY
        '
        Me.cY.DataPropertyName = "Y"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.NullValue = "0.000"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cY.DefaultCellStyle = DataGridViewCellStyle2
        Me.cY.HeaderText = "Est"
        Me.cY.Name = "cY"
        Me.cY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cY.ToolTipText = "Coordonata Y a punctului"
        Me.cY.Width = 80
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblNrTopo)
        Me.GroupBox2.Controls.Add(Me.txtTopoNo)
        Me.GroupBox2.Controls.Add(Me.txtImmovableType)
        Me.GroupBox2.Controls.Add(Me.lblImmovabletype)
        Me.GroupBox2.Controls.Add(Me.txtLandbookNumber)
        Me.GroupBox2.Controls.Add(Me.lblLandbookNumber)
        Me.GroupBox2.Controls.Add(Me.txtCadastralNumber)
        Me.GroupBox2.Controls.Add(Me.lblCadastralNumber)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 213)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(355, 122)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'lblNrTopo
        '
        Me.lblNrTopo.AutoSize = True
        Me.lblNrTopo.Location = New System.Drawing.Point(7, 42)
        Me.lblNrTopo.Name = "lblNrTopo"
        Me.lblNrTopo.Size = New System.Drawing.Size(92, 13)
        Me.lblNrTopo.TabIndex = 20
        Me.lblNrTopo.Text = "Numar Topografic"
        '
        'txtTopoNo
        '
        Me.txtTopoNo.Location = New System.Drawing.Point(102, 39)
        Me.txtTopoNo.Name = "txtTopoNo"
        Me.txtTopoNo.ReadOnly = True
        Me.txtTopoNo.Size = New System.Drawing.Size(166, 20)
        Me.txtTopoNo.TabIndex = 19
        '
        'txtImmovableType
        '
        Me.txtImmovableType.Location = New System.Drawing.Point(102, 91)
        Me.txtImmovableType.Name = "txtImmovableType"
        Me.txtImmovableType.ReadOnly = True
        Me.txtImmovableType.Size = New System.Drawing.Size(166, 20)
        Me.txtImmovableType.TabIndex = 18
        '
        'lblImmovabletype
        '
        Me.lblImmovabletype.AutoSize = True
        Me.lblImmovabletype.Location = New System.Drawing.Point(11, 94)
        Me.lblImmovabletype.Name = "lblImmovabletype"
        Me.lblImmovabletype.Size = New System.Drawing.Size(52, 13)
        Me.lblImmovabletype.TabIndex = 17
        Me.lblImmovabletype.Text = "Tip Imobil"
        '
        'txtLandbookNumber
        '
        Me.txtLandbookNumber.Location = New System.Drawing.Point(102, 65)
        Me.txtLandbookNumber.Name = "txtLandbookNumber"
        Me.txtLandbookNumber.ReadOnly = True
        Me.txtLandbookNumber.Size = New System.Drawing.Size(166, 20)
        Me.txtLandbookNumber.TabIndex = 3
        '
        'lblLandbookNumber
        '
        Me.lblLandbookNumber.AutoSize = True
        Me.lblLandbookNumber.Location = New System.Drawing.Point(7, 67)
        Me.lblLandbookNumber.Name = "lblLandbookNumber"
        Me.lblLandbookNumber.Size = New System.Drawing.Size(73, 13)
        Me.lblLandbookNumber.TabIndex = 2
        Me.lblLandbookNumber.Text = "Carte funciara"
        '
        'txtCadastralNumber
        '
        Me.txtCadastralNumber.Location = New System.Drawing.Point(102, 14)
        Me.txtCadastralNumber.Name = "txtCadastralNumber"
        Me.txtCadastralNumber.ReadOnly = True
        Me.txtCadastralNumber.Size = New System.Drawing.Size(166, 20)
        Me.txtCadastralNumber.TabIndex = 1
        '
        'lblCadastralNumber
        '
        Me.lblCadastralNumber.AutoSize = True
        Me.lblCadastralNumber.Location = New System.Drawing.Point(7, 16)
        Me.lblCadastralNumber.Name = "lblCadastralNumber"
        Me.lblCadastralNumber.Size = New System.Drawing.Size(85, 13)
        Me.lblCadastralNumber.TabIndex = 0
        Me.lblCadastralNumber.Text = "Numar Cadastral"
        '
        'pgTextual
        '
        Me.pgTextual.Controls.Add(Me.tableLayoutApproval)
        Me.pgTextual.Controls.Add(Me.tabLayoutParcelBuildings)
        Me.pgTextual.Controls.Add(Me.grpAddress)
        Me.pgTextual.Location = New System.Drawing.Point(4, 22)
        Me.pgTextual.Name = "pgTextual"
        Me.pgTextual.Padding = New System.Windows.Forms.Padding(3)
        Me.pgTextual.Size = New System.Drawing.Size(367, 497)
        Me.pgTextual.TabIndex = 1
        Me.pgTextual.Text = "Date Textuale"
        Me.pgTextual.UseVisualStyleBackColor = True
        '
        'tableLayoutApproval
        '
        Me.tableLayoutApproval.ColumnCount = 1
        Me.tableLayoutApproval.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableLayoutApproval.Controls.Add(Me.grpTechWork, 0, 0)
        Me.tableLayoutApproval.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutApproval.Location = New System.Drawing.Point(3, 132)
        Me.tableLayoutApproval.Name = "tableLayoutApproval"
        Me.tableLayoutApproval.RowCount = 1
        Me.tableLayoutApproval.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableLayoutApproval.Size = New System.Drawing.Size(361, 362)
        Me.tableLayoutApproval.TabIndex = 28
        Me.tableLayoutApproval.Visible = False
        '
        'grpTechWork
        '
        Me.grpTechWork.Controls.Add(Me.txtTechIssuedBy)
        Me.grpTechWork.Controls.Add(Me.Label3)
        Me.grpTechWork.Controls.Add(Me.txtTechApprovalDate)
        Me.grpTechWork.Controls.Add(Me.Label2)
        Me.grpTechWork.Controls.Add(Me.txtTechApprovalNo)
        Me.grpTechWork.Controls.Add(Me.Label1)
        Me.grpTechWork.Controls.Add(Me.txtTechPurpose)
        Me.grpTechWork.Controls.Add(Me.lblTechPurpose)
        Me.grpTechWork.Controls.Add(Me.txtTechName)
        Me.grpTechWork.Controls.Add(Me.lblTechName)
        Me.grpTechWork.Controls.Add(Me.txtTechBeneficiary)
        Me.grpTechWork.Controls.Add(Me.lblTechBeneficiary)
        Me.grpTechWork.Controls.Add(Me.txtTechExecutant)
        Me.grpTechWork.Controls.Add(Me.lblTechExecutant)
        Me.grpTechWork.Controls.Add(Me.cmdEditApproval)
        Me.grpTechWork.Controls.Add(Me.txtTechArea)
        Me.grpTechWork.Controls.Add(Me.lblTechArea)
        Me.grpTechWork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpTechWork.Location = New System.Drawing.Point(3, 3)
        Me.grpTechWork.Name = "grpTechWork"
        Me.grpTechWork.Size = New System.Drawing.Size(355, 356)
        Me.grpTechWork.TabIndex = 0
        Me.grpTechWork.TabStop = False
        Me.grpTechWork.Text = "Descriere Receptie Tehnica"
        '
        'txtTechIssuedBy
        '
        Me.txtTechIssuedBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechIssuedBy.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTechIssuedBy.Location = New System.Drawing.Point(88, 45)
        Me.txtTechIssuedBy.Name = "txtTechIssuedBy"
        Me.txtTechIssuedBy.ReadOnly = True
        Me.txtTechIssuedBy.Size = New System.Drawing.Size(257, 20)
        Me.txtTechIssuedBy.TabIndex = 41
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Emis de"
        '
        'txtTechApprovalDate
        '
        Me.txtTechApprovalDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTechApprovalDate.Location = New System.Drawing.Point(239, 19)
        Me.txtTechApprovalDate.Name = "txtTechApprovalDate"
        Me.txtTechApprovalDate.ReadOnly = True
        Me.txtTechApprovalDate.Size = New System.Drawing.Size(106, 20)
        Me.txtTechApprovalDate.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(180, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Data Aviz"
        '
        'txtTechApprovalNo
        '
        Me.txtTechApprovalNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTechApprovalNo.Location = New System.Drawing.Point(88, 19)
        Me.txtTechApprovalNo.Name = "txtTechApprovalNo"
        Me.txtTechApprovalNo.ReadOnly = True
        Me.txtTechApprovalNo.Size = New System.Drawing.Size(86, 20)
        Me.txtTechApprovalNo.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Numar Aviz"
        '
        'txtTechPurpose
        '
        Me.txtTechPurpose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechPurpose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTechPurpose.Location = New System.Drawing.Point(88, 151)
        Me.txtTechPurpose.Multiline = True
        Me.txtTechPurpose.Name = "txtTechPurpose"
        Me.txtTechPurpose.ReadOnly = True
        Me.txtTechPurpose.Size = New System.Drawing.Size(257, 59)
        Me.txtTechPurpose.TabIndex = 35
        '
        'lblTechPurpose
        '
        Me.lblTechPurpose.AutoSize = True
        Me.lblTechPurpose.Location = New System.Drawing.Point(7, 154)
        Me.lblTechPurpose.Name = "lblTechPurpose"
        Me.lblTechPurpose.Size = New System.Drawing.Size(38, 13)
        Me.lblTechPurpose.TabIndex = 34
        Me.lblTechPurpose.Text = "Obiect"
        '
        'txtTechName
        '
        Me.txtTechName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTechName.Location = New System.Drawing.Point(88, 123)
        Me.txtTechName.Name = "txtTechName"
        Me.txtTechName.ReadOnly = True
        Me.txtTechName.Size = New System.Drawing.Size(257, 20)
        Me.txtTechName.TabIndex = 31
        '
        'lblTechName
        '
        Me.lblTechName.AutoSize = True
        Me.lblTechName.Location = New System.Drawing.Point(7, 126)
        Me.lblTechName.Name = "lblTechName"
        Me.lblTechName.Size = New System.Drawing.Size(52, 13)
        Me.lblTechName.TabIndex = 30
        Me.lblTechName.Text = "Denumire"
        '
        'txtTechBeneficiary
        '
        Me.txtTechBeneficiary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechBeneficiary.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTechBeneficiary.Location = New System.Drawing.Point(88, 97)
        Me.txtTechBeneficiary.Name = "txtTechBeneficiary"
        Me.txtTechBeneficiary.ReadOnly = True
        Me.txtTechBeneficiary.Size = New System.Drawing.Size(257, 20)
        Me.txtTechBeneficiary.TabIndex = 29
        '
        'lblTechBeneficiary
        '
        Me.lblTechBeneficiary.AutoSize = True
        Me.lblTechBeneficiary.Location = New System.Drawing.Point(7, 100)
        Me.lblTechBeneficiary.Name = "lblTechBeneficiary"
        Me.lblTechBeneficiary.Size = New System.Drawing.Size(54, 13)
        Me.lblTechBeneficiary.TabIndex = 28
        Me.lblTechBeneficiary.Text = "Beneficiar"
        '
        'txtTechExecutant
        '
        Me.txtTechExecutant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechExecutant.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTechExecutant.Location = New System.Drawing.Point(88, 71)
        Me.txtTechExecutant.Name = "txtTechExecutant"
        Me.txtTechExecutant.ReadOnly = True
        Me.txtTechExecutant.Size = New System.Drawing.Size(257, 20)
        Me.txtTechExecutant.TabIndex = 27
        '
        'lblTechExecutant
        '
        Me.lblTechExecutant.AutoSize = True
        Me.lblTechExecutant.Location = New System.Drawing.Point(7, 74)
        Me.lblTechExecutant.Name = "lblTechExecutant"
        Me.lblTechExecutant.Size = New System.Drawing.Size(55, 13)
        Me.lblTechExecutant.TabIndex = 26
        Me.lblTechExecutant.Text = "Executant"
        '
        'cmdEditApproval
        '
        Me.cmdEditApproval.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditApproval.Location = New System.Drawing.Point(248, 248)
        Me.cmdEditApproval.Name = "cmdEditApproval"
        Me.cmdEditApproval.Size = New System.Drawing.Size(97, 23)
        Me.cmdEditApproval.TabIndex = 25
        Me.cmdEditApproval.Text = "Adauga/Modifica"
        Me.cmdEditApproval.UseVisualStyleBackColor = True
        '
        'txtTechArea
        '
        Me.txtTechArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechArea.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTechArea.Location = New System.Drawing.Point(260, 222)
        Me.txtTechArea.Name = "txtTechArea"
        Me.txtTechArea.ReadOnly = True
        Me.txtTechArea.Size = New System.Drawing.Size(85, 20)
        Me.txtTechArea.TabIndex = 24
        '
        'lblTechArea
        '
        Me.lblTechArea.AutoSize = True
        Me.lblTechArea.Location = New System.Drawing.Point(7, 225)
        Me.lblTechArea.Name = "lblTechArea"
        Me.lblTechArea.Size = New System.Drawing.Size(74, 13)
        Me.lblTechArea.TabIndex = 23
        Me.lblTechArea.Text = "Suprafata (ha)"
        '
        'tabLayoutParcelBuildings
        '
        Me.tabLayoutParcelBuildings.ColumnCount = 1
        Me.tabLayoutParcelBuildings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tabLayoutParcelBuildings.Controls.Add(Me.grpParcels, 0, 0)
        Me.tabLayoutParcelBuildings.Controls.Add(Me.grpBuildings, 0, 1)
        Me.tabLayoutParcelBuildings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabLayoutParcelBuildings.Location = New System.Drawing.Point(3, 132)
        Me.tabLayoutParcelBuildings.Name = "tabLayoutParcelBuildings"
        Me.tabLayoutParcelBuildings.RowCount = 2
        Me.tabLayoutParcelBuildings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tabLayoutParcelBuildings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tabLayoutParcelBuildings.Size = New System.Drawing.Size(361, 362)
        Me.tabLayoutParcelBuildings.TabIndex = 29
        '
        'grpParcels
        '
        Me.grpParcels.Controls.Add(Me.Panel12)
        Me.grpParcels.Controls.Add(Me.txtLegalParcelsArea)
        Me.grpParcels.Controls.Add(Me.txtTotalParcelsArea)
        Me.grpParcels.Controls.Add(Me.lblLegalParcelsArea)
        Me.grpParcels.Controls.Add(Me.lblTotalParcelsArea)
        Me.grpParcels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpParcels.Location = New System.Drawing.Point(3, 3)
        Me.grpParcels.Name = "grpParcels"
        Me.grpParcels.Size = New System.Drawing.Size(355, 175)
        Me.grpParcels.TabIndex = 29
        Me.grpParcels.TabStop = False
        Me.grpParcels.Text = "Parcele"
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel12.Controls.Add(Me.tlbParcels)
        Me.Panel12.Controls.Add(Me.dgParcels)
        Me.Panel12.Location = New System.Drawing.Point(4, 12)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(344, 121)
        Me.Panel12.TabIndex = 27
        '
        'tlbParcels
        '
        Me.tlbParcels.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tlbParcels.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbParcels.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAddParcel, Me.btEditParcel, Me.btDelParcel})
        Me.tlbParcels.Location = New System.Drawing.Point(0, 96)
        Me.tlbParcels.Name = "tlbParcels"
        Me.tlbParcels.Size = New System.Drawing.Size(344, 25)
        Me.tlbParcels.TabIndex = 26
        Me.tlbParcels.Text = "ToolStrip5"
        '
        'btAddParcel
        '
        Me.btAddParcel.Image = CType(resources.GetObject("btAddParcel.Image"), System.Drawing.Image)
        Me.btAddParcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAddParcel.Name = "btAddParcel"
        Me.btAddParcel.Size = New System.Drawing.Size(68, 22)
        Me.btAddParcel.Text = "Adauga"
        '
        'btEditParcel
        '
        Me.btEditParcel.Image = CType(resources.GetObject("btEditParcel.Image"), System.Drawing.Image)
        Me.btEditParcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditParcel.Name = "btEditParcel"
        Me.btEditParcel.Size = New System.Drawing.Size(70, 22)
        Me.btEditParcel.Text = "Editeaza"
        '
        'btDelParcel
        '
        Me.btDelParcel.Image = CType(resources.GetObject("btDelParcel.Image"), System.Drawing.Image)
        Me.btDelParcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDelParcel.Name = "btDelParcel"
        Me.btDelParcel.Size = New System.Drawing.Size(60, 22)
        Me.btDelParcel.Text = "Sterge"
        '
        'dgParcels
        '
        Me.dgParcels.AllowUserToAddRows = False
        Me.dgParcels.AllowUserToDeleteRows = False
        Me.dgParcels.AllowUserToResizeRows = False
        Me.dgParcels.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgParcels.CausesValidation = False
        Me.dgParcels.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgParcels.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgParcels.ColumnHeadersHeight = 30
        Me.dgParcels.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column19, Me.Column20, Me.Column22, Me.USECATEGORY, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column16, Me.Column27})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgParcels.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgParcels.Location = New System.Drawing.Point(0, 0)
        Me.dgParcels.Name = "dgParcels"
        Me.dgParcels.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgParcels.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgParcels.RowHeadersWidth = 20
        Me.dgParcels.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgParcels.Size = New System.Drawing.Size(344, 93)
        Me.dgParcels.TabIndex = 25
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "NUMBER"
        Me.Column19.HeaderText = "Nr. Parcela"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "MEASUREDAREA"
        Me.Column20.HeaderText = "S. Masurata"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        '
        'Column22
        '
        Me.Column22.DataPropertyName = "INTRAVILAN"
        Me.Column22.FalseValue = ""
        Me.Column22.HeaderText = "Intravilan"
        Me.Column22.IndeterminateValue = ""
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        Me.Column22.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column22.TrueValue = ""
        '
        'USECATEGORY
        '
        Me.USECATEGORY.DataPropertyName = "USECATEGORY"
        Me.USECATEGORY.HeaderText = "Cat. folosinta"
        Me.USECATEGORY.Name = "USECATEGORY"
        Me.USECATEGORY.ReadOnly = True
        '
        'Column23
        '
        Me.Column23.DataPropertyName = "TAXVALUE"
        Me.Column23.HeaderText = "Valoare impozitare"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Column24
        '
        Me.Column24.DataPropertyName = "TITLENO"
        Me.Column24.HeaderText = "Nr. Titlu"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        '
        'Column25
        '
        Me.Column25.DataPropertyName = "LANDPLOTNO"
        Me.Column25.HeaderText = "Tarla"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        '
        'Column26
        '
        Me.Column26.DataPropertyName = "PARCELNO"
        Me.Column26.HeaderText = "Parcela"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "TOPONO"
        Me.Column16.HeaderText = "Nr. Topografic"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'Column27
        '
        Me.Column27.DataPropertyName = "NOTES"
        Me.Column27.HeaderText = "Mentiuni"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        '
        'txtLegalParcelsArea
        '
        Me.txtLegalParcelsArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLegalParcelsArea.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtLegalParcelsArea.Location = New System.Drawing.Point(249, 149)
        Me.txtLegalParcelsArea.Name = "txtLegalParcelsArea"
        Me.txtLegalParcelsArea.Size = New System.Drawing.Size(100, 20)
        Me.txtLegalParcelsArea.TabIndex = 23
        Me.txtLegalParcelsArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalParcelsArea
        '
        Me.txtTotalParcelsArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotalParcelsArea.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotalParcelsArea.Location = New System.Drawing.Point(7, 149)
        Me.txtTotalParcelsArea.Name = "txtTotalParcelsArea"
        Me.txtTotalParcelsArea.ReadOnly = True
        Me.txtTotalParcelsArea.Size = New System.Drawing.Size(91, 20)
        Me.txtTotalParcelsArea.TabIndex = 22
        Me.txtTotalParcelsArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLegalParcelsArea
        '
        Me.lblLegalParcelsArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLegalParcelsArea.AutoSize = True
        Me.lblLegalParcelsArea.Location = New System.Drawing.Point(247, 135)
        Me.lblLegalParcelsArea.Name = "lblLegalParcelsArea"
        Me.lblLegalParcelsArea.Size = New System.Drawing.Size(98, 13)
        Me.lblLegalParcelsArea.TabIndex = 21
        Me.lblLegalParcelsArea.Text = "Total Sup. din Acte"
        '
        'lblTotalParcelsArea
        '
        Me.lblTotalParcelsArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalParcelsArea.AutoSize = True
        Me.lblTotalParcelsArea.Location = New System.Drawing.Point(4, 135)
        Me.lblTotalParcelsArea.Name = "lblTotalParcelsArea"
        Me.lblTotalParcelsArea.Size = New System.Drawing.Size(103, 13)
        Me.lblTotalParcelsArea.TabIndex = 20
        Me.lblTotalParcelsArea.Text = "Total Sup. Masurata"
        '
        'grpBuildings
        '
        Me.grpBuildings.Controls.Add(Me.Panel13)
        Me.grpBuildings.Controls.Add(Me.txtLegalBuildingsArea)
        Me.grpBuildings.Controls.Add(Me.txtTotalBuildingsArea)
        Me.grpBuildings.Controls.Add(Me.lblLegalBuildingsArea)
        Me.grpBuildings.Controls.Add(Me.lblTotalBuildingsArea)
        Me.grpBuildings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpBuildings.Location = New System.Drawing.Point(3, 184)
        Me.grpBuildings.Name = "grpBuildings"
        Me.grpBuildings.Size = New System.Drawing.Size(355, 175)
        Me.grpBuildings.TabIndex = 28
        Me.grpBuildings.TabStop = False
        Me.grpBuildings.Text = "Constructii"
        '
        'Panel13
        '
        Me.Panel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel13.Controls.Add(Me.tlbBuildings)
        Me.Panel13.Controls.Add(Me.dgBuildings)
        Me.Panel13.Location = New System.Drawing.Point(3, 16)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(352, 114)
        Me.Panel13.TabIndex = 26
        '
        'tlbBuildings
        '
        Me.tlbBuildings.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tlbBuildings.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbBuildings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAddBuilding, Me.btEditBuilding, Me.btDelBuilding, Me.btCancelBuilding})
        Me.tlbBuildings.Location = New System.Drawing.Point(0, 89)
        Me.tlbBuildings.Name = "tlbBuildings"
        Me.tlbBuildings.Size = New System.Drawing.Size(352, 25)
        Me.tlbBuildings.TabIndex = 27
        Me.tlbBuildings.Text = "ToolStrip6"
        '
        'btAddBuilding
        '
        Me.btAddBuilding.Image = CType(resources.GetObject("btAddBuilding.Image"), System.Drawing.Image)
        Me.btAddBuilding.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAddBuilding.Name = "btAddBuilding"
        Me.btAddBuilding.Size = New System.Drawing.Size(68, 22)
        Me.btAddBuilding.Text = "Adauga"
        '
        'btEditBuilding
        '
        Me.btEditBuilding.Image = CType(resources.GetObject("btEditBuilding.Image"), System.Drawing.Image)
        Me.btEditBuilding.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditBuilding.Name = "btEditBuilding"
        Me.btEditBuilding.Size = New System.Drawing.Size(70, 22)
        Me.btEditBuilding.Text = "Editeaza"
        '
        'btDelBuilding
        '
        Me.btDelBuilding.Image = CType(resources.GetObject("btDelBuilding.Image"), System.Drawing.Image)
        Me.btDelBuilding.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDelBuilding.Name = "btDelBuilding"
        Me.btDelBuilding.Size = New System.Drawing.Size(60, 22)
        Me.btDelBuilding.Text = "Sterge"
        '
        'btCancelBuilding
        '
        Me.btCancelBuilding.Image = CType(resources.GetObject("btCancelBuilding.Image"), System.Drawing.Image)
        Me.btCancelBuilding.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelBuilding.Name = "btCancelBuilding"
        Me.btCancelBuilding.Size = New System.Drawing.Size(71, 22)
        Me.btCancelBuilding.Text = "Renunta"
        Me.btCancelBuilding.Visible = False
        '
        'dgBuildings
        '
        Me.dgBuildings.AllowUserToAddRows = False
        Me.dgBuildings.AllowUserToDeleteRows = False
        Me.dgBuildings.AllowUserToResizeRows = False
        Me.dgBuildings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgBuildings.CausesValidation = False
        Me.dgBuildings.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBuildings.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgBuildings.ColumnHeadersHeight = 30
        Me.dgBuildings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column36, Me.Column2, Me.Column3, Me.clmDestCode, Me.LEVELSNO, Me.IUNO, Me.TAXVALUE, Me.Column17, Me.NOTES})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgBuildings.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgBuildings.Location = New System.Drawing.Point(0, 0)
        Me.dgBuildings.Name = "dgBuildings"
        Me.dgBuildings.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBuildings.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgBuildings.RowHeadersWidth = 20
        Me.dgBuildings.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgBuildings.Size = New System.Drawing.Size(345, 86)
        Me.dgBuildings.TabIndex = 25
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "INDEX"
        Me.Column1.HeaderText = "Nr. Constr"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 60
        '
        'Column36
        '
        Me.Column36.DataPropertyName = "ISLEGAL"
        Me.Column36.HeaderText = "Are acte"
        Me.Column36.Name = "Column36"
        Me.Column36.ReadOnly = True
        Me.Column36.Width = 50
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "MEASUREDAREA"
        Me.Column2.HeaderText = "S. Masurata"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "TOTALAREA"
        Me.Column3.HeaderText = "S. Desfasurata"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'clmDestCode
        '
        Me.clmDestCode.DataPropertyName = "BUILDINGDESTINATION"
        Me.clmDestCode.HeaderText = "Cod Destinatie"
        Me.clmDestCode.Name = "clmDestCode"
        Me.clmDestCode.ReadOnly = True
        Me.clmDestCode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'LEVELSNO
        '
        Me.LEVELSNO.DataPropertyName = "LEVELSNO"
        Me.LEVELSNO.HeaderText = "Nr. Nivele"
        Me.LEVELSNO.Name = "LEVELSNO"
        Me.LEVELSNO.ReadOnly = True
        '
        'IUNO
        '
        Me.IUNO.DataPropertyName = "IUNO"
        Me.IUNO.HeaderText = "Nr. Apartamente"
        Me.IUNO.Name = "IUNO"
        Me.IUNO.ReadOnly = True
        '
        'TAXVALUE
        '
        Me.TAXVALUE.DataPropertyName = "TAXVALUE"
        Me.TAXVALUE.HeaderText = "Valoare impozitare"
        Me.TAXVALUE.Name = "TAXVALUE"
        Me.TAXVALUE.ReadOnly = True
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "TOPONO"
        Me.Column17.HeaderText = "Nr. Topografic"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        '
        'NOTES
        '
        Me.NOTES.DataPropertyName = "NOTES"
        Me.NOTES.HeaderText = "Mentiuni"
        Me.NOTES.Name = "NOTES"
        Me.NOTES.ReadOnly = True
        '
        'txtLegalBuildingsArea
        '
        Me.txtLegalBuildingsArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLegalBuildingsArea.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtLegalBuildingsArea.Location = New System.Drawing.Point(250, 149)
        Me.txtLegalBuildingsArea.Name = "txtLegalBuildingsArea"
        Me.txtLegalBuildingsArea.Size = New System.Drawing.Size(100, 20)
        Me.txtLegalBuildingsArea.TabIndex = 23
        Me.txtLegalBuildingsArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotalBuildingsArea
        '
        Me.txtTotalBuildingsArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotalBuildingsArea.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTotalBuildingsArea.Location = New System.Drawing.Point(7, 149)
        Me.txtTotalBuildingsArea.Name = "txtTotalBuildingsArea"
        Me.txtTotalBuildingsArea.ReadOnly = True
        Me.txtTotalBuildingsArea.Size = New System.Drawing.Size(91, 20)
        Me.txtTotalBuildingsArea.TabIndex = 22
        Me.txtTotalBuildingsArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLegalBuildingsArea
        '
        Me.lblLegalBuildingsArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLegalBuildingsArea.AutoSize = True
        Me.lblLegalBuildingsArea.Location = New System.Drawing.Point(247, 133)
        Me.lblLegalBuildingsArea.Name = "lblLegalBuildingsArea"
        Me.lblLegalBuildingsArea.Size = New System.Drawing.Size(98, 13)
        Me.lblLegalBuildingsArea.TabIndex = 21
        Me.lblLegalBuildingsArea.Text = "Total Sup. din Acte"
        '
        'lblTotalBuildingsArea
        '
        Me.lblTotalBuildingsArea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalBuildingsArea.AutoSize = True
        Me.lblTotalBuildingsArea.Location = New System.Drawing.Point(4, 133)
        Me.lblTotalBuildingsArea.Name = "lblTotalBuildingsArea"
        Me.lblTotalBuildingsArea.Size = New System.Drawing.Size(103, 13)
        Me.lblTotalBuildingsArea.TabIndex = 20
        Me.lblTotalBuildingsArea.Text = "Total Sup. Masurata"
        '
        'grpAddress
        '
        Me.grpAddress.Controls.Add(Me.cmdImmAddress)
        Me.grpAddress.Controls.Add(Me.txtAddress)
        Me.grpAddress.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpAddress.Location = New System.Drawing.Point(3, 3)
        Me.grpAddress.Name = "grpAddress"
        Me.grpAddress.Size = New System.Drawing.Size(361, 129)
        Me.grpAddress.TabIndex = 28
        Me.grpAddress.TabStop = False
        Me.grpAddress.Text = "Adresa"
        '
        'cmdImmAddress
        '
        Me.cmdImmAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImmAddress.Location = New System.Drawing.Point(252, 100)
        Me.cmdImmAddress.Name = "cmdImmAddress"
        Me.cmdImmAddress.Size = New System.Drawing.Size(97, 23)
        Me.cmdImmAddress.TabIndex = 24
        Me.cmdImmAddress.Text = "Adauga/Modifica"
        Me.cmdImmAddress.UseVisualStyleBackColor = True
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
        Me.txtAddress.Size = New System.Drawing.Size(353, 82)
        Me.txtAddress.TabIndex = 1
        '
        'pgIndUnit
        '
        Me.pgIndUnit.Controls.Add(Me.SplitContainer4)
        Me.pgIndUnit.Controls.Add(Me.grpIndUnitBuildings)
        Me.pgIndUnit.Location = New System.Drawing.Point(4, 22)
        Me.pgIndUnit.Name = "pgIndUnit"
        Me.pgIndUnit.Size = New System.Drawing.Size(367, 497)
        Me.pgIndUnit.TabIndex = 2
        Me.pgIndUnit.Text = "Unitati individuale"
        Me.pgIndUnit.UseVisualStyleBackColor = True
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer4.Location = New System.Drawing.Point(3, 138)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.grpIndividualUnit)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainer4.Size = New System.Drawing.Size(361, 356)
        Me.SplitContainer4.SplitterDistance = 177
        Me.SplitContainer4.TabIndex = 31
        '
        'grpIndividualUnit
        '
        Me.grpIndividualUnit.Controls.Add(Me.dgIndividualUnit)
        Me.grpIndividualUnit.Controls.Add(Me.tlbIndividualUnit)
        Me.grpIndividualUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpIndividualUnit.Location = New System.Drawing.Point(0, 0)
        Me.grpIndividualUnit.Name = "grpIndividualUnit"
        Me.grpIndividualUnit.Size = New System.Drawing.Size(361, 177)
        Me.grpIndividualUnit.TabIndex = 30
        Me.grpIndividualUnit.TabStop = False
        Me.grpIndividualUnit.Text = "Unitati individuale"
        '
        'dgIndividualUnit
        '
        Me.dgIndividualUnit.AllowUserToAddRows = False
        Me.dgIndividualUnit.AllowUserToDeleteRows = False
        Me.dgIndividualUnit.AllowUserToResizeRows = False
        Me.dgIndividualUnit.CausesValidation = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgIndividualUnit.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgIndividualUnit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgIndividualUnit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column15, Me.colSupConst, Me.colSupUtila, Me.cboLANDDIVISIONTYPE, Me.Column11, Me.cboCommonPartsType, Me.Column13, Me.Column14})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgIndividualUnit.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgIndividualUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgIndividualUnit.Location = New System.Drawing.Point(3, 16)
        Me.dgIndividualUnit.MultiSelect = False
        Me.dgIndividualUnit.Name = "dgIndividualUnit"
        Me.dgIndividualUnit.ReadOnly = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgIndividualUnit.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgIndividualUnit.RowHeadersVisible = False
        Me.dgIndividualUnit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgIndividualUnit.Size = New System.Drawing.Size(355, 133)
        Me.dgIndividualUnit.TabIndex = 29
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "IDENTIFIER"
        DataGridViewCellStyle19.Format = "N0"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column4.HeaderText = "Identificator Cadastral"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "SECTION"
        Me.Column5.HeaderText = "Tronson"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "ENTRY"
        Me.Column6.HeaderText = "Scara"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "IUID"
        Me.Column7.HeaderText = "IUID"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "FLOOR"
        Me.Column8.HeaderText = "Etaj"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "APNO"
        Me.Column9.HeaderText = "Apartament"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.HeaderText = "Column15"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Visible = False
        '
        'colSupConst
        '
        Me.colSupConst.DataPropertyName = "MEASUREDAREA"
        Me.colSupConst.HeaderText = "Sup. Construita"
        Me.colSupConst.Name = "colSupConst"
        Me.colSupConst.ReadOnly = True
        '
        'colSupUtila
        '
        Me.colSupUtila.DataPropertyName = "TOTALAREA"
        Me.colSupUtila.HeaderText = "Sup. Utila"
        Me.colSupUtila.Name = "colSupUtila"
        Me.colSupUtila.ReadOnly = True
        '
        'cboLANDDIVISIONTYPE
        '
        Me.cboLANDDIVISIONTYPE.DataPropertyName = "LANDDIVISIONTYPE"
        Me.cboLANDDIVISIONTYPE.HeaderText = "Tip Cota Teren"
        Me.cboLANDDIVISIONTYPE.Name = "cboLANDDIVISIONTYPE"
        Me.cboLANDDIVISIONTYPE.ReadOnly = True
        Me.cboLANDDIVISIONTYPE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cboLANDDIVISIONTYPE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "LANDINDIVISIONAREA"
        Me.Column11.HeaderText = "Sup. Indiviza Teren"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'cboCommonPartsType
        '
        Me.cboCommonPartsType.DataPropertyName = "COMMONPARTSTYPE"
        Me.cboCommonPartsType.HeaderText = "Tip Cota Parti Comune"
        Me.cboCommonPartsType.Items.AddRange(New Object() {"MP", "PROCENTUAL", "FRACTIONAR"})
        Me.cboCommonPartsType.Name = "cboCommonPartsType"
        Me.cboCommonPartsType.ReadOnly = True
        Me.cboCommonPartsType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cboCommonPartsType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "COMMONPARTSAREA"
        Me.Column13.HeaderText = "Sup. Parti Comune"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "NOTES"
        Me.Column14.HeaderText = "Mentiuni"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'tlbIndividualUnit
        '
        Me.tlbIndividualUnit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tlbIndividualUnit.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbIndividualUnit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btAddIndUnit, Me.btEditIndUnit, Me.btDelIndUnit})
        Me.tlbIndividualUnit.Location = New System.Drawing.Point(3, 149)
        Me.tlbIndividualUnit.Name = "tlbIndividualUnit"
        Me.tlbIndividualUnit.Size = New System.Drawing.Size(355, 25)
        Me.tlbIndividualUnit.TabIndex = 28
        Me.tlbIndividualUnit.Text = "ToolStrip7"
        '
        'btAddIndUnit
        '
        Me.btAddIndUnit.Image = CType(resources.GetObject("btAddIndUnit.Image"), System.Drawing.Image)
        Me.btAddIndUnit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAddIndUnit.Name = "btAddIndUnit"
        Me.btAddIndUnit.Size = New System.Drawing.Size(68, 22)
        Me.btAddIndUnit.Text = "Adauga"
        '
        'btEditIndUnit
        '
        Me.btEditIndUnit.Image = CType(resources.GetObject("btEditIndUnit.Image"), System.Drawing.Image)
        Me.btEditIndUnit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditIndUnit.Name = "btEditIndUnit"
        Me.btEditIndUnit.Size = New System.Drawing.Size(70, 22)
        Me.btEditIndUnit.Text = "Editeaza"
        '
        'btDelIndUnit
        '
        Me.btDelIndUnit.Image = CType(resources.GetObject("btDelIndUnit.Image"), System.Drawing.Image)
        Me.btDelIndUnit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btDelIndUnit.Name = "btDelIndUnit"
        Me.btDelIndUnit.Size = New System.Drawing.Size(60, 22)
        Me.btDelIndUnit.Text = "Sterge"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtCommonParts)
        Me.GroupBox3.Controls.Add(Me.tlbCommonParts)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(361, 175)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parti Comune"
        '
        'txtCommonParts
        '
        Me.txtCommonParts.BackColor = System.Drawing.SystemColors.Window
        Me.txtCommonParts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCommonParts.Location = New System.Drawing.Point(3, 16)
        Me.txtCommonParts.Multiline = True
        Me.txtCommonParts.Name = "txtCommonParts"
        Me.txtCommonParts.ReadOnly = True
        Me.txtCommonParts.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCommonParts.Size = New System.Drawing.Size(355, 131)
        Me.txtCommonParts.TabIndex = 29
        '
        'tlbCommonParts
        '
        Me.tlbCommonParts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tlbCommonParts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbCommonParts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btEditCommonParts})
        Me.tlbCommonParts.Location = New System.Drawing.Point(3, 147)
        Me.tlbCommonParts.Name = "tlbCommonParts"
        Me.tlbCommonParts.Size = New System.Drawing.Size(355, 25)
        Me.tlbCommonParts.TabIndex = 28
        Me.tlbCommonParts.Text = "ToolStrip7"
        '
        'btEditCommonParts
        '
        Me.btEditCommonParts.Image = CType(resources.GetObject("btEditCommonParts.Image"), System.Drawing.Image)
        Me.btEditCommonParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEditCommonParts.Name = "btEditCommonParts"
        Me.btEditCommonParts.Size = New System.Drawing.Size(116, 22)
        Me.btEditCommonParts.Text = "Adauga/Editeaza"
        '
        'grpIndUnitBuildings
        '
        Me.grpIndUnitBuildings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpIndUnitBuildings.Controls.Add(Me.lstBuildings)
        Me.grpIndUnitBuildings.Location = New System.Drawing.Point(3, 3)
        Me.grpIndUnitBuildings.Name = "grpIndUnitBuildings"
        Me.grpIndUnitBuildings.Size = New System.Drawing.Size(361, 129)
        Me.grpIndUnitBuildings.TabIndex = 29
        Me.grpIndUnitBuildings.TabStop = False
        Me.grpIndUnitBuildings.Text = "Constructii"
        '
        'VIEWMAP
        '
        Me.VIEWMAP.BackColor = System.Drawing.Color.White
        Me.VIEWMAP.ButtonIndex = GenerareCP.MapControl.ButtonsType.None
        Me.VIEWMAP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VIEWMAP.Filtered = False
        Me.VIEWMAP.Location = New System.Drawing.Point(0, 25)
        Me.VIEWMAP.Name = "VIEWMAP"
        Me.VIEWMAP.Rectangle = CType(resources.GetObject("VIEWMAP.Rectangle"), System.Drawing.RectangleF)
        Me.VIEWMAP.ShowEntityName = True
        Me.VIEWMAP.ShowErrors = True
        Me.VIEWMAP.ShowPointNo = True
        Me.VIEWMAP.ShowRectangle = False
        Me.VIEWMAP.Size = New System.Drawing.Size(614, 666)
        Me.VIEWMAP.TabIndex = 3
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblScaleLabel, Me.lblScaleValue, Me.lblCoordinatesValue, Me.lblInfoStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 691)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(614, 24)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblScaleLabel
        '
        Me.lblScaleLabel.Name = "lblScaleLabel"
        Me.lblScaleLabel.Size = New System.Drawing.Size(35, 19)
        Me.lblScaleLabel.Text = "Scara"
        '
        'lblScaleValue
        '
        Me.lblScaleValue.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblScaleValue.Name = "lblScaleValue"
        Me.lblScaleValue.Size = New System.Drawing.Size(44, 19)
        Me.lblScaleValue.Text = "1:1000"
        '
        'lblCoordinatesValue
        '
        Me.lblCoordinatesValue.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblCoordinatesValue.Name = "lblCoordinatesValue"
        Me.lblCoordinatesValue.Size = New System.Drawing.Size(4, 19)
        '
        'lblInfoStatus
        '
        Me.lblInfoStatus.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblInfoStatus.Name = "lblInfoStatus"
        Me.lblInfoStatus.Size = New System.Drawing.Size(516, 19)
        Me.lblInfoStatus.Spring = True
        '
        'tlbMapControls
        '
        Me.tlbMapControls.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btMapSelect, Me.btMapPan, Me.btMapZoomIn, Me.btMapZoomOut, Me.btMapZoomExtent, Me.btViewTextual, Me.btMapMeasure, Me.tlbchkPoint, Me.tlbchkEntity, Me.tlbchkTopology, Me.tlbCleanSelection, Me.tlbCleanFilter, Me.ToolStripButton1})
        Me.tlbMapControls.Location = New System.Drawing.Point(0, 0)
        Me.tlbMapControls.Name = "tlbMapControls"
        Me.tlbMapControls.Size = New System.Drawing.Size(614, 25)
        Me.tlbMapControls.TabIndex = 1
        Me.tlbMapControls.Text = "ToolStrip1"
        '
        'btMapSelect
        '
        Me.btMapSelect.Checked = True
        Me.btMapSelect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btMapSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btMapSelect.Image = CType(resources.GetObject("btMapSelect.Image"), System.Drawing.Image)
        Me.btMapSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btMapSelect.Name = "btMapSelect"
        Me.btMapSelect.Size = New System.Drawing.Size(23, 22)
        Me.btMapSelect.Text = "Selectare"
        '
        'btMapPan
        '
        Me.btMapPan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btMapPan.Image = CType(resources.GetObject("btMapPan.Image"), System.Drawing.Image)
        Me.btMapPan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btMapPan.Name = "btMapPan"
        Me.btMapPan.Size = New System.Drawing.Size(23, 22)
        Me.btMapPan.Text = "Pan"
        '
        'btMapZoomIn
        '
        Me.btMapZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btMapZoomIn.Image = CType(resources.GetObject("btMapZoomIn.Image"), System.Drawing.Image)
        Me.btMapZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btMapZoomIn.Name = "btMapZoomIn"
        Me.btMapZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.btMapZoomIn.Text = "Zoom In"
        '
        'btMapZoomOut
        '
        Me.btMapZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btMapZoomOut.Image = CType(resources.GetObject("btMapZoomOut.Image"), System.Drawing.Image)
        Me.btMapZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btMapZoomOut.Name = "btMapZoomOut"
        Me.btMapZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.btMapZoomOut.Text = "Zoom Out"
        '
        'btMapZoomExtent
        '
        Me.btMapZoomExtent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btMapZoomExtent.Image = CType(resources.GetObject("btMapZoomExtent.Image"), System.Drawing.Image)
        Me.btMapZoomExtent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btMapZoomExtent.Name = "btMapZoomExtent"
        Me.btMapZoomExtent.Size = New System.Drawing.Size(23, 22)
        Me.btMapZoomExtent.Text = "Zoom Extent"
        '
        'btViewTextual
        '
        Me.btViewTextual.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btViewTextual.Checked = True
        Me.btViewTextual.CheckOnClick = True
        Me.btViewTextual.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btViewTextual.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btViewTextual.Image = CType(resources.GetObject("btViewTextual.Image"), System.Drawing.Image)
        Me.btViewTextual.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btViewTextual.Name = "btViewTextual"
        Me.btViewTextual.Size = New System.Drawing.Size(23, 22)
        Me.btViewTextual.Text = "Afiseaza datele textuale"
        '
        'btMapMeasure
        '
        Me.btMapMeasure.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btMapMeasure.Image = CType(resources.GetObject("btMapMeasure.Image"), System.Drawing.Image)
        Me.btMapMeasure.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btMapMeasure.Name = "btMapMeasure"
        Me.btMapMeasure.Size = New System.Drawing.Size(23, 22)
        Me.btMapMeasure.Text = "Masurare distante"
        '
        'tlbchkPoint
        '
        Me.tlbchkPoint.Checked = True
        Me.tlbchkPoint.CheckOnClick = True
        Me.tlbchkPoint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tlbchkPoint.Image = CType(resources.GetObject("tlbchkPoint.Image"), System.Drawing.Image)
        Me.tlbchkPoint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbchkPoint.Name = "tlbchkPoint"
        Me.tlbchkPoint.Size = New System.Drawing.Size(77, 22)
        Me.tlbchkPoint.Text = "Nr. Punct"
        '
        'tlbchkEntity
        '
        Me.tlbchkEntity.Checked = True
        Me.tlbchkEntity.CheckOnClick = True
        Me.tlbchkEntity.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tlbchkEntity.Image = CType(resources.GetObject("tlbchkEntity.Image"), System.Drawing.Image)
        Me.tlbchkEntity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbchkEntity.Name = "tlbchkEntity"
        Me.tlbchkEntity.Size = New System.Drawing.Size(86, 22)
        Me.tlbchkEntity.Text = "Nr. Entitate"
        '
        'tlbchkTopology
        '
        Me.tlbchkTopology.Checked = True
        Me.tlbchkTopology.CheckOnClick = True
        Me.tlbchkTopology.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tlbchkTopology.Enabled = False
        Me.tlbchkTopology.Image = CType(resources.GetObject("tlbchkTopology.Image"), System.Drawing.Image)
        Me.tlbchkTopology.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbchkTopology.Name = "tlbchkTopology"
        Me.tlbchkTopology.Size = New System.Drawing.Size(108, 22)
        Me.tlbchkTopology.Text = "Erori Topologie"
        '
        'tlbCleanSelection
        '
        Me.tlbCleanSelection.Enabled = False
        Me.tlbCleanSelection.Image = CType(resources.GetObject("tlbCleanSelection.Image"), System.Drawing.Image)
        Me.tlbCleanSelection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbCleanSelection.Name = "tlbCleanSelection"
        Me.tlbCleanSelection.Size = New System.Drawing.Size(67, 22)
        Me.tlbCleanSelection.Text = "Selectie"
        Me.tlbCleanSelection.ToolTipText = "Curata Selectia"
        '
        'tlbCleanFilter
        '
        Me.tlbCleanFilter.Enabled = False
        Me.tlbCleanFilter.Image = CType(resources.GetObject("tlbCleanFilter.Image"), System.Drawing.Image)
        Me.tlbCleanFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbCleanFilter.Name = "tlbCleanFilter"
        Me.tlbCleanFilter.Size = New System.Drawing.Size(63, 22)
        Me.tlbCleanFilter.Text = "Filtrare"
        Me.tlbCleanFilter.ToolTipText = "Curata Filtrarea"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(69, 20)
        Me.ToolStripButton1.Text = "Validare"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FisierToolStripMenuItem, Me.VizualizareToolStripMenuItem, Me.OptiuniToolStripMenuItem, Me.AjutorToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FisierToolStripMenuItem
        '
        Me.FisierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FisierNouToolStripMenuItem, Me.ToolStripMenuItem9, Me.DeschideFisierToolStripMenuItem, Me.ToolStripMenuItem11, Me.SalveazaToolStripMenuItem, Me.SalveazaCaToolStripMenuItem, Me.ToolStripSeparator1, Me.tsmSalvareTemporara, Me.tsmDeschideSalvareTemporara, Me.ToolStripMenuItem10, Me.IesireToolStripMenuItem})
        Me.FisierToolStripMenuItem.Name = "FisierToolStripMenuItem"
        Me.FisierToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.FisierToolStripMenuItem.Text = "Fisier"
        '
        'FisierNouToolStripMenuItem
        '
        Me.FisierNouToolStripMenuItem.Image = CType(resources.GetObject("FisierNouToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FisierNouToolStripMenuItem.Name = "FisierNouToolStripMenuItem"
        Me.FisierNouToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.FisierNouToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.FisierNouToolStripMenuItem.Text = "Fisier nou"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(220, 6)
        '
        'DeschideFisierToolStripMenuItem
        '
        Me.DeschideFisierToolStripMenuItem.Image = CType(resources.GetObject("DeschideFisierToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeschideFisierToolStripMenuItem.Name = "DeschideFisierToolStripMenuItem"
        Me.DeschideFisierToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.DeschideFisierToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.DeschideFisierToolStripMenuItem.Text = "Deschide fisier"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportDXFToolStripMenuItem, Me.ImportCPV1ToolStripMenuItem})
        Me.ToolStripMenuItem11.Image = CType(resources.GetObject("ToolStripMenuItem11.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(223, 22)
        Me.ToolStripMenuItem11.Text = "Import"
        '
        'ImportDXFToolStripMenuItem
        '
        Me.ImportDXFToolStripMenuItem.Image = CType(resources.GetObject("ImportDXFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportDXFToolStripMenuItem.Name = "ImportDXFToolStripMenuItem"
        Me.ImportDXFToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ImportDXFToolStripMenuItem.Text = "Import DXF"
        '
        'ImportCPV1ToolStripMenuItem
        '
        Me.ImportCPV1ToolStripMenuItem.Image = CType(resources.GetObject("ImportCPV1ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportCPV1ToolStripMenuItem.Name = "ImportCPV1ToolStripMenuItem"
        Me.ImportCPV1ToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ImportCPV1ToolStripMenuItem.Text = "Import CP v1"
        '
        'SalveazaToolStripMenuItem
        '
        Me.SalveazaToolStripMenuItem.Image = CType(resources.GetObject("SalveazaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SalveazaToolStripMenuItem.Name = "SalveazaToolStripMenuItem"
        Me.SalveazaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SalveazaToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SalveazaToolStripMenuItem.Text = "Salveaza"
        '
        'SalveazaCaToolStripMenuItem
        '
        Me.SalveazaCaToolStripMenuItem.Image = CType(resources.GetObject("SalveazaCaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SalveazaCaToolStripMenuItem.Name = "SalveazaCaToolStripMenuItem"
        Me.SalveazaCaToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SalveazaCaToolStripMenuItem.Text = "Salveaza ca ..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(220, 6)
        '
        'tsmSalvareTemporara
        '
        Me.tsmSalvareTemporara.Image = CType(resources.GetObject("tsmSalvareTemporara.Image"), System.Drawing.Image)
        Me.tsmSalvareTemporara.Name = "tsmSalvareTemporara"
        Me.tsmSalvareTemporara.Size = New System.Drawing.Size(223, 22)
        Me.tsmSalvareTemporara.Text = "Salvare Temporara"
        '
        'tsmDeschideSalvareTemporara
        '
        Me.tsmDeschideSalvareTemporara.Image = CType(resources.GetObject("tsmDeschideSalvareTemporara.Image"), System.Drawing.Image)
        Me.tsmDeschideSalvareTemporara.Name = "tsmDeschideSalvareTemporara"
        Me.tsmDeschideSalvareTemporara.Size = New System.Drawing.Size(223, 22)
        Me.tsmDeschideSalvareTemporara.Text = "Deschide Salvare Temporara"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(220, 6)
        '
        'IesireToolStripMenuItem
        '
        Me.IesireToolStripMenuItem.Image = CType(resources.GetObject("IesireToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IesireToolStripMenuItem.Name = "IesireToolStripMenuItem"
        Me.IesireToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.IesireToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.IesireToolStripMenuItem.Text = "Iesire"
        '
        'VizualizareToolStripMenuItem
        '
        Me.VizualizareToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RedesenareToolStripMenuItem, Me.InverseazaXToolStripMenuItem, Me.Stereo30BucurestiStereo1970RomaniaToolStripMenuItem})
        Me.VizualizareToolStripMenuItem.Name = "VizualizareToolStripMenuItem"
        Me.VizualizareToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.VizualizareToolStripMenuItem.Text = "Vizualizare"
        '
        'RedesenareToolStripMenuItem
        '
        Me.RedesenareToolStripMenuItem.Image = CType(resources.GetObject("RedesenareToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedesenareToolStripMenuItem.Name = "RedesenareToolStripMenuItem"
        Me.RedesenareToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RedesenareToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.RedesenareToolStripMenuItem.Text = "Redesenare"
        '
        'InverseazaXToolStripMenuItem
        '
        Me.InverseazaXToolStripMenuItem.Image = CType(resources.GetObject("InverseazaXToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InverseazaXToolStripMenuItem.Name = "InverseazaXToolStripMenuItem"
        Me.InverseazaXToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.InverseazaXToolStripMenuItem.Text = "Inverseaza XY"
        '
        'Stereo30BucurestiStereo1970RomaniaToolStripMenuItem
        '
        Me.Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Enabled = False
        Me.Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Image = CType(resources.GetObject("Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Name = "Stereo30BucurestiStereo1970RomaniaToolStripMenuItem"
        Me.Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Text = "Stereo 30 Bucuresti -> Stereo 1970 Romania"
        '
        'OptiuniToolStripMenuItem
        '
        Me.OptiuniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetariToolStripMenuItem, Me.ValidareToolStripMenuItem})
        Me.OptiuniToolStripMenuItem.Name = "OptiuniToolStripMenuItem"
        Me.OptiuniToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.OptiuniToolStripMenuItem.Text = "Optiuni"
        '
        'SetariToolStripMenuItem
        '
        Me.SetariToolStripMenuItem.Image = CType(resources.GetObject("SetariToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetariToolStripMenuItem.Name = "SetariToolStripMenuItem"
        Me.SetariToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.SetariToolStripMenuItem.Text = "Setari"
        '
        'ValidareToolStripMenuItem
        '
        Me.ValidareToolStripMenuItem.Image = CType(resources.GetObject("ValidareToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ValidareToolStripMenuItem.Name = "ValidareToolStripMenuItem"
        Me.ValidareToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.ValidareToolStripMenuItem.Text = "Validare"
        '
        'AjutorToolStripMenuItem
        '
        Me.AjutorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjutorToolStripMenuItem1, Me.InformatiiToolStripMenuItem1, Me.ToolStripMenuItem12, Me.DespreToolStripMenuItem, Me.ActualizareVersiuneToolStripMenuItem, Me.RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem})
        Me.AjutorToolStripMenuItem.Name = "AjutorToolStripMenuItem"
        Me.AjutorToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AjutorToolStripMenuItem.Text = "Ajutor"
        '
        'AjutorToolStripMenuItem1
        '
        Me.AjutorToolStripMenuItem1.Image = CType(resources.GetObject("AjutorToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AjutorToolStripMenuItem1.Name = "AjutorToolStripMenuItem1"
        Me.AjutorToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.AjutorToolStripMenuItem1.Size = New System.Drawing.Size(241, 22)
        Me.AjutorToolStripMenuItem1.Text = "Ajutor"
        '
        'InformatiiToolStripMenuItem1
        '
        Me.InformatiiToolStripMenuItem1.Image = CType(resources.GetObject("InformatiiToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.InformatiiToolStripMenuItem1.Name = "InformatiiToolStripMenuItem1"
        Me.InformatiiToolStripMenuItem1.Size = New System.Drawing.Size(241, 22)
        Me.InformatiiToolStripMenuItem1.Text = "Informatii Versiune"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(238, 6)
        '
        'DespreToolStripMenuItem
        '
        Me.DespreToolStripMenuItem.Image = CType(resources.GetObject("DespreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DespreToolStripMenuItem.Name = "DespreToolStripMenuItem"
        Me.DespreToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.DespreToolStripMenuItem.Text = "Despre ..."
        '
        'ActualizareVersiuneToolStripMenuItem
        '
        Me.ActualizareVersiuneToolStripMenuItem.Image = CType(resources.GetObject("ActualizareVersiuneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ActualizareVersiuneToolStripMenuItem.Name = "ActualizareVersiuneToolStripMenuItem"
        Me.ActualizareVersiuneToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ActualizareVersiuneToolStripMenuItem.Text = "Actualizare versiune"
        '
        'RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem
        '
        Me.RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.CheckOnClick = True
        Me.RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.Name = "RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem"
        Me.RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.Text = "Actualizare la pornirea aplicatiei"
        '
        'popupCoordonate
        '
        Me.popupCoordonate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInserareCoord, Me.mnuCopiazaCoor, Me.mnuStergePctCoor})
        Me.popupCoordonate.Name = "popupCoordonate"
        Me.popupCoordonate.Size = New System.Drawing.Size(221, 70)
        '
        'mnuInserareCoord
        '
        Me.mnuInserareCoord.Image = CType(resources.GetObject("mnuInserareCoord.Image"), System.Drawing.Image)
        Me.mnuInserareCoord.Name = "mnuInserareCoord"
        Me.mnuInserareCoord.Size = New System.Drawing.Size(220, 22)
        Me.mnuInserareCoord.Text = "Inserare set coordonate"
        '
        'mnuCopiazaCoor
        '
        Me.mnuCopiazaCoor.Image = CType(resources.GetObject("mnuCopiazaCoor.Image"), System.Drawing.Image)
        Me.mnuCopiazaCoor.Name = "mnuCopiazaCoor"
        Me.mnuCopiazaCoor.Size = New System.Drawing.Size(220, 22)
        Me.mnuCopiazaCoor.Text = "Copiaza lista de coordonate"
        '
        'mnuStergePctCoor
        '
        Me.mnuStergePctCoor.Image = CType(resources.GetObject("mnuStergePctCoor.Image"), System.Drawing.Image)
        Me.mnuStergePctCoor.Name = "mnuStergePctCoor"
        Me.mnuStergePctCoor.Size = New System.Drawing.Size(220, 22)
        Me.mnuStergePctCoor.Text = "Sterge punctul selectat"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1022, 706)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generare CP {1}"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.tabPrincipal.ResumeLayout(False)
        Me.pgFileInfo.ResumeLayout(False)
        Me.pgFileInfo.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.grpPersons.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.dgPersons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.tlbPersons.ResumeLayout(False)
        Me.tlbPersons.PerformLayout()
        Me.grpDeeds.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.dgDeeds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.tlbDeeds.ResumeLayout(False)
        Me.tlbDeeds.PerformLayout()
        Me.pgFileImmovables.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.grpImmovable.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.mnuImmovables.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.tlbImobile.ResumeLayout(False)
        Me.tlbImobile.PerformLayout()
        Me.tabOptions.ResumeLayout(False)
        Me.pgCoords.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.mnuEntities.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.toolbarCoordGrid.ResumeLayout(False)
        Me.toolbarCoordGrid.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.dgCoords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pgTextual.ResumeLayout(False)
        Me.tableLayoutApproval.ResumeLayout(False)
        Me.grpTechWork.ResumeLayout(False)
        Me.grpTechWork.PerformLayout()
        Me.tabLayoutParcelBuildings.ResumeLayout(False)
        Me.grpParcels.ResumeLayout(False)
        Me.grpParcels.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.tlbParcels.ResumeLayout(False)
        Me.tlbParcels.PerformLayout()
        CType(Me.dgParcels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBuildings.ResumeLayout(False)
        Me.grpBuildings.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.tlbBuildings.ResumeLayout(False)
        Me.tlbBuildings.PerformLayout()
        CType(Me.dgBuildings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAddress.ResumeLayout(False)
        Me.grpAddress.PerformLayout()
        Me.pgIndUnit.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.grpIndividualUnit.ResumeLayout(False)
        Me.grpIndividualUnit.PerformLayout()
        CType(Me.dgIndividualUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlbIndividualUnit.ResumeLayout(False)
        Me.tlbIndividualUnit.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tlbCommonParts.ResumeLayout(False)
        Me.tlbCommonParts.PerformLayout()
        Me.grpIndUnitBuildings.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.tlbMapControls.ResumeLayout(False)
        Me.tlbMapControls.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.popupCoordonate.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
