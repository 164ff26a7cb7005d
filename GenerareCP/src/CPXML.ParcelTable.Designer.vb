Option Strict Off
Option Explicit On

Partial Public Class CPXML
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ParcelDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MEASUREDAREAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMEASUREDAREA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USECATEGORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSECATEGORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property INTRAVILANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINTRAVILAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TAXVALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAXVALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TITLENOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTITLENO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LANDPLOTNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLANDPLOTNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PARCELNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARCELNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOTESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOTES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOPONOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOPONO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ParcelRow
            Get
                Return CType(Me.Rows(index),ParcelRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddParcelRow(ByVal row As ParcelRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddParcelRow( _
                    ByVal parentLandRowByImmovableParcel As LandRow,  _
                    ByVal NUMBER As Integer,  _
                    ByVal MEASUREDAREA As Double,  _
                    ByVal USECATEGORY As String,  _
                    ByVal INTRAVILAN As Boolean,  _
                    ByVal TAXVALUE As Double,  _
                    ByVal TITLENO As String,  _
                    ByVal LANDPLOTNO As String,  _
                    ByVal PARCELNO As String,  _
                    ByVal NOTES As String,  _
                    ByVal TOPONO As String) As ParcelRow
            Dim rowParcelRow As ParcelRow = CType(Me.NewRow,ParcelRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, NUMBER, MEASUREDAREA, USECATEGORY, INTRAVILAN, TAXVALUE, TITLENO, LANDPLOTNO, PARCELNO, NOTES, TOPONO}
            If (Not (parentLandRowByImmovableParcel) Is Nothing) Then
                columnValuesArray(1) = parentLandRowByImmovableParcel(0)
            End If
            rowParcelRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowParcelRow)
            Return rowParcelRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPARCELID(ByVal PARCELID As Integer) As ParcelRow
            Return CType(Me.Rows.Find(New Object() {PARCELID}),ParcelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ParcelDataTable = CType(MyBase.Clone,ParcelDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ParcelDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPARCELID = Me.Columns("PARCELID")
            Me.columnLANDID = Me.Columns("LANDID")
            Me.columnNUMBER = Me.Columns("NUMBER")
            Me.columnMEASUREDAREA = Me.Columns("MEASUREDAREA")
            Me.columnUSECATEGORY = Me.Columns("USECATEGORY")
            Me.columnINTRAVILAN = Me.Columns("INTRAVILAN")
            Me.columnTAXVALUE = Me.Columns("TAXVALUE")
            Me.columnTITLENO = Me.Columns("TITLENO")
            Me.columnLANDPLOTNO = Me.Columns("LANDPLOTNO")
            Me.columnPARCELNO = Me.Columns("PARCELNO")
            Me.columnNOTES = Me.Columns("NOTES")
            Me.columnTOPONO = Me.Columns("TOPONO")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPARCELID = New Global.System.Data.DataColumn("PARCELID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPARCELID)
            Me.columnLANDID = New Global.System.Data.DataColumn("LANDID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnLANDID)
            Me.columnNUMBER = New Global.System.Data.DataColumn("NUMBER", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNUMBER)
            Me.columnMEASUREDAREA = New Global.System.Data.DataColumn("MEASUREDAREA", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMEASUREDAREA)
            Me.columnUSECATEGORY = New Global.System.Data.DataColumn("USECATEGORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnUSECATEGORY)
            Me.columnINTRAVILAN = New Global.System.Data.DataColumn("INTRAVILAN", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnINTRAVILAN)
            Me.columnTAXVALUE = New Global.System.Data.DataColumn("TAXVALUE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTAXVALUE)
            Me.columnTITLENO = New Global.System.Data.DataColumn("TITLENO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTITLENO)
            Me.columnLANDPLOTNO = New Global.System.Data.DataColumn("LANDPLOTNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnLANDPLOTNO)
            Me.columnPARCELNO = New Global.System.Data.DataColumn("PARCELNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPARCELNO)
            Me.columnNOTES = New Global.System.Data.DataColumn("NOTES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNOTES)
            Me.columnTOPONO = New Global.System.Data.DataColumn("TOPONO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTOPONO)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPARCELID}, true))
            Me.columnPARCELID.AutoIncrement = true
            Me.columnPARCELID.AutoIncrementSeed = 1
            Me.columnPARCELID.AllowDBNull = false
            Me.columnPARCELID.Unique = true
            Me.columnUSECATEGORY.MaxLength = 50
            Me.columnTITLENO.MaxLength = 50
            Me.columnLANDPLOTNO.MaxLength = 50
            Me.columnPARCELNO.MaxLength = 50
            Me.columnTOPONO.DefaultValue = CType("",String)
            Me.columnTOPONO.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewParcelRow() As ParcelRow
            Return CType(Me.NewRow,ParcelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParcelRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ParcelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ParcelRowChanged(Me, New ParcelRowChangeEvent(CType(e.Row,ParcelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ParcelRowChanging(Me, New ParcelRowChangeEvent(CType(e.Row,ParcelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ParcelRowDeleted(Me, New ParcelRowChangeEvent(CType(e.Row,ParcelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ParcelRowDeleting(Me, New ParcelRowChangeEvent(CType(e.Row,ParcelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveParcelRow(ByVal row As ParcelRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As CPXML = New CPXML
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ParcelDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PersonDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnPERSONID As Global.System.Data.DataColumn
        
        Private columnADDRESSID As Global.System.Data.DataColumn
        
        Private columnFIRSTNAME As Global.System.Data.DataColumn
        
        Private columnISPHYSICAL As Global.System.Data.DataColumn
        
        Private columnLASTNAME As Global.System.Data.DataColumn
        
        Private columnIDCODE As Global.System.Data.DataColumn
        
        Private columnPREVIOUSLASTNAME As Global.System.Data.DataColumn
        
        Private columnFATHERINITIAL As Global.System.Data.DataColumn
        
        Private columnCITIZENSHIPCOUNTRY As Global.System.Data.DataColumn
        
        Private columnIDCARDTYPE As Global.System.Data.DataColumn
        
        Private columnIDCARDSERIALNO As Global.System.Data.DataColumn
        
        Private columnIDCARDNUMBER As Global.System.Data.DataColumn
        
        Private columnNOTES As Global.System.Data.DataColumn
        
        Private columnPHONE As Global.System.Data.DataColumn
        
        Private columnEMAIL As Global.System.Data.DataColumn
        
        Private columnFILEID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Person"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PERSONIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERSONID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ADDRESSIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADDRESSID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIRSTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIRSTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ISPHYSICALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISPHYSICAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LASTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLASTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PREVIOUSLASTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPREVIOUSLASTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FATHERINITIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFATHERINITIAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CITIZENSHIPCOUNTRYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCITIZENSHIPCOUNTRY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDCARDTYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDCARDTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDCARDSERIALNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDCARDSERIALNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDCARDNUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDCARDNUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOTESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOTES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHONEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHONE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EMAILColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMAIL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FILEIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFILEID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As PersonRow
            Get
                Return CType(Me.Rows(index),PersonRow)
            End Get
        End Property
        
        Public Event PersonRowChanging As PersonRowChangeEventHandler
        
        Public Event PersonRowChanged As PersonRowChangeEventHandler
        
        Public Event PersonRowDeleting As PersonRowChangeEventHandler
        
        Public Event PersonRowDeleted As PersonRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPersonRow(ByVal row As PersonRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddPersonRow(ByVal parentAddressRowByAddressPerson As AddressRow, ByVal FIRSTNAME As String, ByVal ISPHYSICAL As Boolean, ByVal LASTNAME As String, ByVal IDCODE As String, ByVal PREVIOUSLASTNAME As String, ByVal FATHERINITIAL As String, ByVal CITIZENSHIPCOUNTRY As String, ByVal IDCARDTYPE As String, ByVal IDCARDSERIALNO As String, ByVal IDCARDNUMBER As String, ByVal NOTES As String, ByVal PHONE As String, ByVal EMAIL As String, ByVal parentFileDescriptionRowByFK_Person_FileDescription As FileDescriptionRow) As PersonRow
            Dim rowPersonRow As PersonRow = CType(Me.NewRow,PersonRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, FIRSTNAME, ISPHYSICAL, LASTNAME, IDCODE, PREVIOUSLASTNAME, FATHERINITIAL, CITIZENSHIPCOUNTRY, IDCARDTYPE, IDCARDSERIALNO, IDCARDNUMBER, NOTES, PHONE, EMAIL, Nothing}
            If (Not (parentAddressRowByAddressPerson) Is Nothing) Then
                columnValuesArray(1) = parentAddressRowByAddressPerson(0)
            End If
            If (Not (parentFileDescriptionRowByFK_Person_FileDescription) Is Nothing) Then
                columnValuesArray(15) = parentFileDescriptionRowByFK_Person_FileDescription(5)
            End If
            rowPersonRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPersonRow)
            Return rowPersonRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPERSONID(ByVal PERSONID As Integer) As PersonRow
            Return CType(Me.Rows.Find(New Object() {PERSONID}),PersonRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PersonDataTable = CType(MyBase.Clone,PersonDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PersonDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPERSONID = Me.Columns("PERSONID")
            Me.columnADDRESSID = Me.Columns("ADDRESSID")
            Me.columnFIRSTNAME = Me.Columns("FIRSTNAME")
            Me.columnISPHYSICAL = Me.Columns("ISPHYSICAL")
            Me.columnLASTNAME = Me.Columns("LASTNAME")
            Me.columnIDCODE = Me.Columns("IDCODE")
            Me.columnPREVIOUSLASTNAME = Me.Columns("PREVIOUSLASTNAME")
            Me.columnFATHERINITIAL = Me.Columns("FATHERINITIAL")
            Me.columnCITIZENSHIPCOUNTRY = Me.Columns("CITIZENSHIPCOUNTRY")
            Me.columnIDCARDTYPE = Me.Columns("IDCARDTYPE")
            Me.columnIDCARDSERIALNO = Me.Columns("IDCARDSERIALNO")
            Me.columnIDCARDNUMBER = Me.Columns("IDCARDNUMBER")
            Me.columnNOTES = Me.Columns("NOTES")
            Me.columnPHONE = Me.Columns("PHONE")
            Me.columnEMAIL = Me.Columns("EMAIL")
            Me.columnFILEID = Me.Columns("FILEID")
        End Sub
        
    End Class
    
End Class
