Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("CPXML"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class CPXML
    Inherits Global.System.Data.DataSet
    
    Private tableAddress As AddressDataTable
    
    Private tableBuilding As BuildingDataTable
    
    Private tableBuildingCommonParts As BuildingCommonPartsDataTable
    
    Private tableDeed As DeedDataTable
    
    Private tableFileDescription As FileDescriptionDataTable
    
    Private tableLand As LandDataTable
    
    Private tableIU As IUDataTable
    
    Private tableParcel As ParcelDataTable
    
    Private tablePerson As PersonDataTable
    
    Private tablePoints As PointsDataTable
    
    Private tableApproval As ApprovalDataTable
    
    Private relationBuildingIndividualUnit As Global.System.Data.DataRelation
    
    Private relationBuildingBuildintCommonParts As Global.System.Data.DataRelation
    
    Private relationImmovableBuilding As Global.System.Data.DataRelation
    
    Private relationFK_FileDescription_Land As Global.System.Data.DataRelation
    
    Private relationFK_Address_Building As Global.System.Data.DataRelation
    
    Private relationBuildingPoints As Global.System.Data.DataRelation
    
    Private relationImmovablePoints As Global.System.Data.DataRelation
    
    Private relationAddressImmovable As Global.System.Data.DataRelation
    
    Private relationImmovableParcel As Global.System.Data.DataRelation
    
    Private relationFK_Person_FileDescription As Global.System.Data.DataRelation
    
    Private relationAddressPerson As Global.System.Data.DataRelation
    
    Private relationDeed_FileDescription As Global.System.Data.DataRelation
    
    Private relationLand_Approval As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Address")) Is Nothing) Then
                MyBase.Tables.Add(New AddressDataTable(ds.Tables("Address")))
            End If
            If (Not (ds.Tables("Building")) Is Nothing) Then
                MyBase.Tables.Add(New BuildingDataTable(ds.Tables("Building")))
            End If
            If (Not (ds.Tables("BuildingCommonParts")) Is Nothing) Then
                MyBase.Tables.Add(New BuildingCommonPartsDataTable(ds.Tables("BuildingCommonParts")))
            End If
            If (Not (ds.Tables("Deed")) Is Nothing) Then
                MyBase.Tables.Add(New DeedDataTable(ds.Tables("Deed")))
            End If
            If (Not (ds.Tables("FileDescription")) Is Nothing) Then
                MyBase.Tables.Add(New FileDescriptionDataTable(ds.Tables("FileDescription")))
            End If
            If (Not (ds.Tables("Land")) Is Nothing) Then
                MyBase.Tables.Add(New LandDataTable(ds.Tables("Land")))
            End If
            If (Not (ds.Tables("IU")) Is Nothing) Then
                MyBase.Tables.Add(New IUDataTable(ds.Tables("IU")))
            End If
            If (Not (ds.Tables("Parcel")) Is Nothing) Then
                MyBase.Tables.Add(New ParcelDataTable(ds.Tables("Parcel")))
            End If
            If (Not (ds.Tables("Person")) Is Nothing) Then
                MyBase.Tables.Add(New PersonDataTable(ds.Tables("Person")))
            End If
            If (Not (ds.Tables("Points")) Is Nothing) Then
                MyBase.Tables.Add(New PointsDataTable(ds.Tables("Points")))
            End If
            If (Not (ds.Tables("Approval")) Is Nothing) Then
                MyBase.Tables.Add(New ApprovalDataTable(ds.Tables("Approval")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Address() As AddressDataTable
        Get
            Return Me.tableAddress
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Building() As BuildingDataTable
        Get
            Return Me.tableBuilding
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BuildingCommonParts() As BuildingCommonPartsDataTable
        Get
            Return Me.tableBuildingCommonParts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Deed() As DeedDataTable
        Get
            Return Me.tableDeed
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FileDescription() As FileDescriptionDataTable
        Get
            Return Me.tableFileDescription
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Land() As LandDataTable
        Get
            Return Me.tableLand
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IU() As IUDataTable
        Get
            Return Me.tableIU
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Parcel() As ParcelDataTable
        Get
            Return Me.tableParcel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Person() As PersonDataTable
        Get
            Return Me.tablePerson
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Points() As PointsDataTable
        Get
            Return Me.tablePoints
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Approval() As ApprovalDataTable
        Get
            Return Me.tableApproval
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As CPXML = CType(MyBase.Clone,CPXML)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Address")) Is Nothing) Then
                MyBase.Tables.Add(New AddressDataTable(ds.Tables("Address")))
            End If
            If (Not (ds.Tables("Building")) Is Nothing) Then
                MyBase.Tables.Add(New BuildingDataTable(ds.Tables("Building")))
            End If
            If (Not (ds.Tables("BuildingCommonParts")) Is Nothing) Then
                MyBase.Tables.Add(New BuildingCommonPartsDataTable(ds.Tables("BuildingCommonParts")))
            End If
            If (Not (ds.Tables("Deed")) Is Nothing) Then
                MyBase.Tables.Add(New DeedDataTable(ds.Tables("Deed")))
            End If
            If (Not (ds.Tables("FileDescription")) Is Nothing) Then
                MyBase.Tables.Add(New FileDescriptionDataTable(ds.Tables("FileDescription")))
            End If
            If (Not (ds.Tables("Land")) Is Nothing) Then
                MyBase.Tables.Add(New LandDataTable(ds.Tables("Land")))
            End If
            If (Not (ds.Tables("IU")) Is Nothing) Then
                MyBase.Tables.Add(New IUDataTable(ds.Tables("IU")))
            End If
            If (Not (ds.Tables("Parcel")) Is Nothing) Then
                MyBase.Tables.Add(New ParcelDataTable(ds.Tables("Parcel")))
            End If
            If (Not (ds.Tables("Person")) Is Nothing) Then
                MyBase.Tables.Add(New PersonDataTable(ds.Tables("Person")))
            End If
            If (Not (ds.Tables("Points")) Is Nothing) Then
                MyBase.Tables.Add(New PointsDataTable(ds.Tables("Points")))
            End If
            If (Not (ds.Tables("Approval")) Is Nothing) Then
                MyBase.Tables.Add(New ApprovalDataTable(ds.Tables("Approval")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableAddress = CType(MyBase.Tables("Address"),AddressDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAddress) Is Nothing) Then
                Me.tableAddress.InitVars
            End If
        End If
        Me.tableBuilding = CType(MyBase.Tables("Building"),BuildingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBuilding) Is Nothing) Then
                Me.tableBuilding.InitVars
            End If
        End If
        Me.tableBuildingCommonParts = CType(MyBase.Tables("BuildingCommonParts"),BuildingCommonPartsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBuildingCommonParts) Is Nothing) Then
                Me.tableBuildingCommonParts.InitVars
            End If
        End If
        Me.tableDeed = CType(MyBase.Tables("Deed"),DeedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDeed) Is Nothing) Then
                Me.tableDeed.InitVars
            End If
        End If
        Me.tableFileDescription = CType(MyBase.Tables("FileDescription"),FileDescriptionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFileDescription) Is Nothing) Then
                Me.tableFileDescription.InitVars
            End If
        End If
        Me.tableLand = CType(MyBase.Tables("Land"),LandDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLand) Is Nothing) Then
                Me.tableLand.InitVars
            End If
        End If
        Me.tableIU = CType(MyBase.Tables("IU"),IUDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIU) Is Nothing) Then
                Me.tableIU.InitVars
            End If
        End If
        Me.tableParcel = CType(MyBase.Tables("Parcel"),ParcelDataTable)
        If (initTable = true) Then
            If (Not (Me.tableParcel) Is Nothing) Then
                Me.tableParcel.InitVars
            End If
        End If
        Me.tablePerson = CType(MyBase.Tables("Person"),PersonDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePerson) Is Nothing) Then
                Me.tablePerson.InitVars
            End If
        End If
        Me.tablePoints = CType(MyBase.Tables("Points"),PointsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePoints) Is Nothing) Then
                Me.tablePoints.InitVars
            End If
        End If
        Me.tableApproval = CType(MyBase.Tables("Approval"),ApprovalDataTable)
        If (initTable = true) Then
            If (Not (Me.tableApproval) Is Nothing) Then
                Me.tableApproval.InitVars
            End If
        End If
        Me.relationBuildingIndividualUnit = Me.Relations("BuildingIndividualUnit")
        Me.relationBuildingBuildintCommonParts = Me.Relations("BuildingBuildintCommonParts")
        Me.relationImmovableBuilding = Me.Relations("ImmovableBuilding")
        Me.relationFK_FileDescription_Land = Me.Relations("FK_FileDescription_Land")
        Me.relationFK_Address_Building = Me.Relations("FK_Address_Building")
        Me.relationBuildingPoints = Me.Relations("BuildingPoints")
        Me.relationImmovablePoints = Me.Relations("ImmovablePoints")
        Me.relationAddressImmovable = Me.Relations("AddressImmovable")
        Me.relationImmovableParcel = Me.Relations("ImmovableParcel")
        Me.relationFK_Person_FileDescription = Me.Relations("FK_Person_FileDescription")
        Me.relationAddressPerson = Me.Relations("AddressPerson")
        Me.relationDeed_FileDescription = Me.Relations("Deed_FileDescription")
        Me.relationLand_Approval = Me.Relations("Land_Approval")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "CPXML"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAddress = New AddressDataTable()
        MyBase.Tables.Add(Me.tableAddress)
        Me.tableBuilding = New BuildingDataTable()
        MyBase.Tables.Add(Me.tableBuilding)
        Me.tableBuildingCommonParts = New BuildingCommonPartsDataTable()
        MyBase.Tables.Add(Me.tableBuildingCommonParts)
        Me.tableDeed = New DeedDataTable()
        MyBase.Tables.Add(Me.tableDeed)
        Me.tableFileDescription = New FileDescriptionDataTable()
        MyBase.Tables.Add(Me.tableFileDescription)
        Me.tableLand = New LandDataTable()
        MyBase.Tables.Add(Me.tableLand)
        Me.tableIU = New IUDataTable()
        MyBase.Tables.Add(Me.tableIU)
        Me.tableParcel = New ParcelDataTable()
        MyBase.Tables.Add(Me.tableParcel)
        Me.tablePerson = New PersonDataTable()
        MyBase.Tables.Add(Me.tablePerson)
        Me.tablePoints = New PointsDataTable()
        MyBase.Tables.Add(Me.tablePoints)
        Me.tableApproval = New ApprovalDataTable()
        MyBase.Tables.Add(Me.tableApproval)
        Me.relationBuildingIndividualUnit = New Global.System.Data.DataRelation("BuildingIndividualUnit", New Global.System.Data.DataColumn() {Me.tableBuilding.BUILDINGIDColumn}, New Global.System.Data.DataColumn() {Me.tableIU.BUILDINGIDColumn}, false)
        Me.Relations.Add(Me.relationBuildingIndividualUnit)
        Me.relationBuildingBuildintCommonParts = New Global.System.Data.DataRelation("BuildingBuildintCommonParts", New Global.System.Data.DataColumn() {Me.tableBuilding.BUILDINGIDColumn}, New Global.System.Data.DataColumn() {Me.tableBuildingCommonParts.BUILDINGIDColumn}, false)
        Me.Relations.Add(Me.relationBuildingBuildintCommonParts)
        Me.relationImmovableBuilding = New Global.System.Data.DataRelation("ImmovableBuilding", New Global.System.Data.DataColumn() {Me.tableLand.LANDIDColumn}, New Global.System.Data.DataColumn() {Me.tableBuilding.LANDIDColumn}, false)
        Me.Relations.Add(Me.relationImmovableBuilding)
        Me.relationFK_FileDescription_Land = New Global.System.Data.DataRelation("FK_FileDescription_Land", New Global.System.Data.DataColumn() {Me.tableFileDescription.FILEIDColumn}, New Global.System.Data.DataColumn() {Me.tableLand.FILEIDColumn}, false)
        Me.Relations.Add(Me.relationFK_FileDescription_Land)
        Me.relationFK_Address_Building = New Global.System.Data.DataRelation("FK_Address_Building", New Global.System.Data.DataColumn() {Me.tableAddress.ADDRESSIDColumn}, New Global.System.Data.DataColumn() {Me.tableBuilding.ADDRESSIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Address_Building)
        Me.relationBuildingPoints = New Global.System.Data.DataRelation("BuildingPoints", New Global.System.Data.DataColumn() {Me.tableBuilding.BUILDINGIDColumn}, New Global.System.Data.DataColumn() {Me.tablePoints.BUILDINGIDColumn}, false)
        Me.Relations.Add(Me.relationBuildingPoints)
        Me.relationImmovablePoints = New Global.System.Data.DataRelation("ImmovablePoints", New Global.System.Data.DataColumn() {Me.tableLand.LANDIDColumn}, New Global.System.Data.DataColumn() {Me.tablePoints.IMMOVABLEIDColumn}, false)
        Me.Relations.Add(Me.relationImmovablePoints)
        Me.relationAddressImmovable = New Global.System.Data.DataRelation("AddressImmovable", New Global.System.Data.DataColumn() {Me.tableAddress.ADDRESSIDColumn}, New Global.System.Data.DataColumn() {Me.tableLand.ADDRESSIDColumn}, false)
        Me.Relations.Add(Me.relationAddressImmovable)
        Me.relationImmovableParcel = New Global.System.Data.DataRelation("ImmovableParcel", New Global.System.Data.DataColumn() {Me.tableLand.LANDIDColumn}, New Global.System.Data.DataColumn() {Me.tableParcel.LANDIDColumn}, false)
        Me.Relations.Add(Me.relationImmovableParcel)
        Me.relationFK_Person_FileDescription = New Global.System.Data.DataRelation("FK_Person_FileDescription", New Global.System.Data.DataColumn() {Me.tableFileDescription.FILEIDColumn}, New Global.System.Data.DataColumn() {Me.tablePerson.FILEIDColumn}, false)
        Me.Relations.Add(Me.relationFK_Person_FileDescription)
        Me.relationAddressPerson = New Global.System.Data.DataRelation("AddressPerson", New Global.System.Data.DataColumn() {Me.tableAddress.ADDRESSIDColumn}, New Global.System.Data.DataColumn() {Me.tablePerson.ADDRESSIDColumn}, false)
        Me.Relations.Add(Me.relationAddressPerson)
        Me.relationDeed_FileDescription = New Global.System.Data.DataRelation("Deed_FileDescription", New Global.System.Data.DataColumn() {Me.tableFileDescription.FILEIDColumn}, New Global.System.Data.DataColumn() {Me.tableDeed.FILEIDColumn}, false)
        Me.Relations.Add(Me.relationDeed_FileDescription)
        Me.relationLand_Approval = New Global.System.Data.DataRelation("Land_Approval", New Global.System.Data.DataColumn() {Me.tableLand.LANDIDColumn}, New Global.System.Data.DataColumn() {Me.tableApproval.LANDIDColumn}, false)
        Me.Relations.Add(Me.relationLand_Approval)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAddress() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBuilding() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBuildingCommonParts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDeed() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFileDescription() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLand() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeIU() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeParcel() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePerson() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePoints() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeApproval() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As CPXML = New CPXML()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class AddressDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnADDRESSID As Global.System.Data.DataColumn
        
        Private columnSIRSUP As Global.System.Data.DataColumn
        
        Private columnSIRUTA As Global.System.Data.DataColumn
        
        Private columnINTRAVILAN As Global.System.Data.DataColumn
        
        Private columnDISTRICTTYPE As Global.System.Data.DataColumn
        
        Private columnDISTRICTNAME As Global.System.Data.DataColumn
        
        Private columnSTREETTYPE As Global.System.Data.DataColumn
        
        Private columnSTREETNAME As Global.System.Data.DataColumn
        
        Private columnPOSTALNUMBER As Global.System.Data.DataColumn
        
        Private columnBLOCK As Global.System.Data.DataColumn
        
        Private columnENTRY As Global.System.Data.DataColumn
        
        Private columnFLOOR As Global.System.Data.DataColumn
        
        Private columnAPNO As Global.System.Data.DataColumn
        
        Private columnZIPCODE As Global.System.Data.DataColumn
        
        Private columnDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnSECTION As Global.System.Data.DataColumn
        
        Public Event AddressRowChanging As CPXML.AddressRowChangeEventHandler
        
        Public Event AddressRowChanged As CPXML.AddressRowChangeEventHandler
        
        Public Event AddressRowDeleting As CPXML.AddressRowChangeEventHandler
        
        Public Event AddressRowDeleted As CPXML.AddressRowChangeEventHandler
        
    End Class
    
End Class
