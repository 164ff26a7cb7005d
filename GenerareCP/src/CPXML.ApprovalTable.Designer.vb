Partial Public Class CPXML
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ApprovalDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event ApprovalRowChanging As ApprovalRowChangeEventHandler
        
        Public Event ApprovalRowChanged As ApprovalRowChangeEventHandler
        
        Public Event ApprovalRowDeleting As ApprovalRowChangeEventHandler
        
        Public Event ApprovalRowDeleted As ApprovalRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LANDIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLANDID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EXECUTANTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEXECUTANT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BENEFICIARYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBENEFICIARY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PURPOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPURPOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APPROVALDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPPROVALDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APPROVALNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPPROVALNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APPROVALISSUEDBYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPPROVALISSUEDBY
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ApprovalRow
            Get
                Return CType(Me.Rows(index),ApprovalRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddApprovalRow(ByVal row As ApprovalRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddApprovalRow(ByVal parentLandRowByLand_Approval As LandRow, ByVal EXECUTANT As String, ByVal BENEFICIARY As String, ByVal NAME As String, ByVal PURPOSE As String, ByVal APPROVALDATE As Date, ByVal APPROVALNO As String, ByVal APPROVALISSUEDBY As String) As ApprovalRow
            Dim rowApprovalRow As ApprovalRow = CType(Me.NewRow,ApprovalRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, EXECUTANT, BENEFICIARY, NAME, PURPOSE, APPROVALDATE, APPROVALNO, APPROVALISSUEDBY}
            If (Not (parentLandRowByLand_Approval) Is Nothing) Then
                columnValuesArray(1) = parentLandRowByLand_Approval(0)
            End If
            rowApprovalRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowApprovalRow)
            Return rowApprovalRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByAPPROVALID(ByVal APPROVALID As Integer) As ApprovalRow
            Return CType(Me.Rows.Find(New Object() {APPROVALID}),ApprovalRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ApprovalDataTable = CType(MyBase.Clone,ApprovalDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ApprovalDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAPPROVALID = MyBase.Columns("APPROVALID")
            Me.columnLANDID = MyBase.Columns("LANDID")
            Me.columnEXECUTANT = MyBase.Columns("EXECUTANT")
            Me.columnBENEFICIARY = MyBase.Columns("BENEFICIARY")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnPURPOSE = MyBase.Columns("PURPOSE")
            Me.columnAPPROVALDATE = MyBase.Columns("APPROVALDATE")
            Me.columnAPPROVALNO = MyBase.Columns("APPROVALNO")
            Me.columnAPPROVALISSUEDBY = MyBase.Columns("APPROVALISSUEDBY")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAPPROVALID = New Global.System.Data.DataColumn("APPROVALID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPPROVALID)
            Me.columnLANDID = New Global.System.Data.DataColumn("LANDID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLANDID)
            Me.columnEXECUTANT = New Global.System.Data.DataColumn("EXECUTANT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEXECUTANT)
            Me.columnBENEFICIARY = New Global.System.Data.DataColumn("BENEFICIARY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBENEFICIARY)
            Me.columnNAME = New Global.System.Data.DataColumn("NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAME)
            Me.columnPURPOSE = New Global.System.Data.DataColumn("PURPOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPURPOSE)
            Me.columnAPPROVALDATE = New Global.System.Data.DataColumn("APPROVALDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPPROVALDATE)
            Me.columnAPPROVALNO = New Global.System.Data.DataColumn("APPROVALNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPPROVALNO)
            Me.columnAPPROVALISSUEDBY = New Global.System.Data.DataColumn("APPROVALISSUEDBY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPPROVALISSUEDBY)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAPPROVALID}, true))
            Me.columnAPPROVALID.AutoIncrement = true
            Me.columnAPPROVALID.AutoIncrementSeed = 1
            Me.columnAPPROVALID.AllowDBNull = false
            Me.columnAPPROVALID.Unique = true
            Me.columnEXECUTANT.DefaultValue = CType("",String)
            Me.columnEXECUTANT.MaxLength = 512
            Me.columnBENEFICIARY.DefaultValue = CType("",String)
            Me.columnBENEFICIARY.MaxLength = 512
            Me.columnNAME.DefaultValue = CType("",String)
            Me.columnNAME.MaxLength = 512
            Me.columnPURPOSE.DefaultValue = CType("",String)
            Me.columnPURPOSE.MaxLength = 2000
            Me.columnAPPROVALNO.MaxLength = 25
            Me.columnAPPROVALISSUEDBY.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewApprovalRow() As ApprovalRow
            Return CType(Me.NewRow,ApprovalRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ApprovalRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ApprovalRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ApprovalRowChangedEvent) Is Nothing) Then
                RaiseEvent ApprovalRowChanged(Me, New ApprovalRowChangeEvent(CType(e.Row,ApprovalRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ApprovalRowChangingEvent) Is Nothing) Then
                RaiseEvent ApprovalRowChanging(Me, New ApprovalRowChangeEvent(CType(e.Row,ApprovalRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ApprovalRowDeletedEvent) Is Nothing) Then
                RaiseEvent ApprovalRowDeleted(Me, New ApprovalRowChangeEvent(CType(e.Row,ApprovalRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ApprovalRowDeletingEvent) Is Nothing) Then
                RaiseEvent ApprovalRowDeleting(Me, New ApprovalRowChangeEvent(CType(e.Row,ApprovalRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveApprovalRow(ByVal row As ApprovalRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As CPXML = New CPXML()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ApprovalDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AddressRow
        Inherits Global.System.Data.DataRow
        
        Private tableAddress As AddressDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAddress = CType(Me.Table,AddressDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ADDRESSID() As Integer
            Get
                Return CType(Me(Me.tableAddress.ADDRESSIDColumn),Integer)
            End Get
            Set
                Me(Me.tableAddress.ADDRESSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SIRSUP() As String
            Get
                Try 
                    Return CType(Me(Me.tableAddress.SIRSUPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SIRSUP' in table 'Address' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddress.SIRSUPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SIRUTA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAddress.SIRUTAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SIRUTA' in table 'Address' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddress.SIRUTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INTRAVILAN() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAddress.INTRAVILANColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INTRAVILAN' in table 'Address' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddress.INTRAVILANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DISTRICTTYPE() As String
            Get
                If Me.IsDISTRICTTYPENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.DISTRICTTYPEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.DISTRICTTYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DISTRICTNAME() As String
            Get
                If Me.IsDISTRICTNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.DISTRICTNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.DISTRICTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STREETTYPE() As String
            Get
                If Me.IsSTREETTYPENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.STREETTYPEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.STREETTYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STREETNAME() As String
            Get
                If Me.IsSTREETNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.STREETNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.STREETNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property POSTALNUMBER() As String
            Get
                If Me.IsPOSTALNUMBERNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.POSTALNUMBERColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.POSTALNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BLOCK() As String
            Get
                If Me.IsBLOCKNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.BLOCKColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.BLOCKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ENTRY() As String
            Get
                If Me.IsENTRYNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.ENTRYColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.ENTRYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FLOOR() As String
            Get
                If Me.IsFLOORNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.FLOORColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.FLOORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APNO() As String
            Get
                If Me.IsAPNONull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.APNOColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.APNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZIPCODE() As String
            Get
                If Me.IsZIPCODENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.ZIPCODEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.ZIPCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCRIPTION() As String
            Get
                If Me.IsDESCRIPTIONNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.DESCRIPTIONColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SECTION() As String
            Get
                If Me.IsSECTIONNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddress.SECTIONColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddress.SECTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSIRSUPNull() As Boolean
            Return Me.IsNull(Me.tableAddress.SIRSUPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSIRSUPNull()
            Me(Me.tableAddress.SIRSUPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSIRUTANull() As Boolean
            Return Me.IsNull(Me.tableAddress.SIRUTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSIRUTANull()
            Me(Me.tableAddress.SIRUTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINTRAVILANNull() As Boolean
            Return Me.IsNull(Me.tableAddress.INTRAVILANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINTRAVILANNull()
            Me(Me.tableAddress.INTRAVILANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDISTRICTTYPENull() As Boolean
            Return Me.IsNull(Me.tableAddress.DISTRICTTYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDISTRICTTYPENull()
            Me(Me.tableAddress.DISTRICTTYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDISTRICTNAMENull() As Boolean
            Return Me.IsNull(Me.tableAddress.DISTRICTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDISTRICTNAMENull()
            Me(Me.tableAddress.DISTRICTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTREETTYPENull() As Boolean
            Return Me.IsNull(Me.tableAddress.STREETTYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTREETTYPENull()
            Me(Me.tableAddress.STREETTYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTREETNAMENull() As Boolean
            Return Me.IsNull(Me.tableAddress.STREETNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTREETNAMENull()
            Me(Me.tableAddress.STREETNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPOSTALNUMBERNull() As Boolean
            Return Me.IsNull(Me.tableAddress.POSTALNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPOSTALNUMBERNull()
            Me(Me.tableAddress.POSTALNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBLOCKNull() As Boolean
            Return Me.IsNull(Me.tableAddress.BLOCKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBLOCKNull()
            Me(Me.tableAddress.BLOCKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsENTRYNull() As Boolean
            Return Me.IsNull(Me.tableAddress.ENTRYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetENTRYNull()
            Me(Me.tableAddress.ENTRYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFLOORNull() As Boolean
            Return Me.IsNull(Me.tableAddress.FLOORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFLOORNull()
            Me(Me.tableAddress.FLOORColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPNONull() As Boolean
            Return Me.IsNull(Me.tableAddress.APNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPNONull()
            Me(Me.tableAddress.APNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZIPCODENull() As Boolean
            Return Me.IsNull(Me.tableAddress.ZIPCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZIPCODENull()
            Me(Me.tableAddress.ZIPCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableAddress.DESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCRIPTIONNull()
            Me(Me.tableAddress.DESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSECTIONNull() As Boolean
            Return Me.IsNull(Me.tableAddress.SECTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSECTIONNull()
            Me(Me.tableAddress.SECTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetBuildingRows() As BuildingRow()
            If (Me.Table.ChildRelations("FK_Address_Building") Is Nothing) Then
                Return New BuildingRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Address_Building")),BuildingRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetLandRows() As LandRow()
            If (Me.Table.ChildRelations("AddressImmovable") Is Nothing) Then
                Return New LandRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("AddressImmovable")),LandRow())
            End If
        End Function
    End Class
    
End Class
