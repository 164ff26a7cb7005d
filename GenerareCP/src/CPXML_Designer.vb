' Defines part of the CPXML DataSet: the building table's row creation, lookup, schema and change
' events, the full common-parts table, and a handler that keeps a land row's built area in step
' when a building is deleted. Rows are made by NewRow, which calls NewRowFromBuilder to get typed
' rows; the values are filled through ItemArray and added with Rows.Add. Rows.Add drives
' OnRowChanging and OnRowChanged, which re-raise the untyped events as typed ones. Each table
' keeps DataColumn fields that InitClass fills when the table is constructed and that InitVars
' rebinds by name after cloning or deserialization. Deleting a building fires BuildingRowDeleting,
' whose handler reads and updates the Land and Building tables reached through _cpfile.
Option Strict Off
Option Explicit On

Partial Public Class CPXML
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BuildingDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds a building row in one call: it gets a typed row from NewRow, loads every column
        ''' at once through ItemArray, then appends it. The new row is returned, so callers can read
        ''' the BUILDINGID the table assigned. BUILDINGID cannot be passed in.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBuildingRow(ByVal parentLandRowByImmovableBuilding As LandRow, ByVal parentAddressRowByFK_Address_Building As AddressRow, ByVal BUILDNO As Integer, ByVal MEASUREDAREA As Double, ByVal TOTALAREA As Double, ByVal BUILDINGDESTINATION As String, ByVal LEVELSNO As Integer, ByVal IUNO As Integer, ByVal TAXVALUE As Double, ByVal NOTES As String, ByVal ISLEGAL As Boolean, ByVal LEGALAREA As Double, ByVal TOPONO As String, ByVal IUWITHLANDBOOK As Integer) As BuildingRow
            Dim rowBuildingRow As BuildingRow = CType(Me.NewRow,BuildingRow)
            ' Slot order must match the column order set up in InitClass: BUILDINGID, LANDID,
            ' ADDRESSID, then the scalar values. The three leading Nothing slots are the key and
            ' the two parent keys; the key comes from auto-increment and the parent keys are
            ' filled below.
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Nothing, BUILDNO, MEASUREDAREA, TOTALAREA, BUILDINGDESTINATION, LEVELSNO, IUNO, TAXVALUE, NOTES, ISLEGAL, LEGALAREA, TOPONO, IUWITHLANDBOOK}
            If (Not (parentLandRowByImmovableBuilding) Is Nothing) Then
                ' The foreign key is taken positionally from the parent's first column. When no
                ' land row is given, LANDID stays unset, although InitClass declares LANDID
                ' non-null.
                columnValuesArray(1) = parentLandRowByImmovableBuilding(0)
            End If
            If (Not (parentAddressRowByFK_Address_Building) Is Nothing) Then
                ' ADDRESSID is nullable in InitClass, so passing no address row simply leaves it
                ' empty.
                columnValuesArray(2) = parentAddressRowByFK_Address_Building(0)
            End If
            ' A Nothing entry in ItemArray means "no value given", so the auto-increment
            ' BUILDINGID and any unset parent key keep the value NewRow gave them. Only the
            ' explicit arguments overwrite columns.
            rowBuildingRow.ItemArray = columnValuesArray
            ' Adding raises OnRowChanging and OnRowChanged with the Add action and checks the
            ' unique key and the non-null and length rules from InitClass. If any check fails, an
            ' exception is thrown and the row is not appended.
            Me.Rows.Add(rowBuildingRow)
            Return rowBuildingRow
        End Function
        
        ''' <summary>
        ''' Looks a building up by the primary key that InitClass declares on BUILDINGID, and
        ''' returns Nothing when no row has that id. The key array has one element because the key
        ''' has one column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByBUILDINGID(ByVal BUILDINGID As Integer) As BuildingRow
            Return CType(Me.Rows.Find(New Object() {BUILDINGID}),BuildingRow)
        End Function
        
        ''' <summary>
        ''' Enumerates the table's DataRow objects directly, so a For Each over the table yields
        ''' BuildingRow items.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' MyBase.Clone builds the copy through CreateInstance and gives it this table's schema.
        ''' InitVars then points the copy's column fields at the columns the copy actually holds.
        ''' Without that step, the typed column properties on the clone would not refer to its own
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BuildingDataTable = CType(MyBase.Clone,BuildingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base DataTable (for example, in Clone) create a BuildingDataTable rather than a
        ''' plain DataTable, so casts to the typed table succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BuildingDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds each column field to the column with the same name in MyBase.Columns. A name not
        ''' found yields Nothing in that field. It must run whenever the columns were created by
        ''' something other than InitClass, such as cloning or deserialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBUILDINGID = MyBase.Columns("BUILDINGID")
            Me.columnLANDID = MyBase.Columns("LANDID")
            Me.columnADDRESSID = MyBase.Columns("ADDRESSID")
            Me.columnBUILDNO = MyBase.Columns("BUILDNO")
            Me.columnMEASUREDAREA = MyBase.Columns("MEASUREDAREA")
            Me.columnTOTALAREA = MyBase.Columns("TOTALAREA")
            Me.columnBUILDINGDESTINATION = MyBase.Columns("BUILDINGDESTINATION")
            Me.columnLEVELSNO = MyBase.Columns("LEVELSNO")
            Me.columnIUNO = MyBase.Columns("IUNO")
            Me.columnTAXVALUE = MyBase.Columns("TAXVALUE")
            Me.columnNOTES = MyBase.Columns("NOTES")
            Me.columnISLEGAL = MyBase.Columns("ISLEGAL")
            Me.columnLEGALAREA = MyBase.Columns("LEGALAREA")
            Me.columnTOPONO = MyBase.Columns("TOPONO")
            Me.columnIUWITHLANDBOOK = MyBase.Columns("IUWITHLANDBOOK")
        End Sub
        
        ''' <summary>
        ''' Creates the fifteen columns in the exact order that AddBuildingRow's value array
        ''' assumes, then applies the key, non-null, length and default rules. Reordering or
        ''' inserting a column here requires the same change in AddBuildingRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBUILDINGID = New Global.System.Data.DataColumn("BUILDINGID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUILDINGID)
            Me.columnLANDID = New Global.System.Data.DataColumn("LANDID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLANDID)
            Me.columnADDRESSID = New Global.System.Data.DataColumn("ADDRESSID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADDRESSID)
            Me.columnBUILDNO = New Global.System.Data.DataColumn("BUILDNO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUILDNO)
            Me.columnMEASUREDAREA = New Global.System.Data.DataColumn("MEASUREDAREA", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMEASUREDAREA)
            Me.columnTOTALAREA = New Global.System.Data.DataColumn("TOTALAREA", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTALAREA)
            Me.columnBUILDINGDESTINATION = New Global.System.Data.DataColumn("BUILDINGDESTINATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUILDINGDESTINATION)
            Me.columnLEVELSNO = New Global.System.Data.DataColumn("LEVELSNO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEVELSNO)
            Me.columnIUNO = New Global.System.Data.DataColumn("IUNO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIUNO)
            Me.columnTAXVALUE = New Global.System.Data.DataColumn("TAXVALUE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAXVALUE)
            Me.columnNOTES = New Global.System.Data.DataColumn("NOTES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOTES)
            Me.columnISLEGAL = New Global.System.Data.DataColumn("ISLEGAL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISLEGAL)
            Me.columnLEGALAREA = New Global.System.Data.DataColumn("LEGALAREA", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEGALAREA)
            Me.columnTOPONO = New Global.System.Data.DataColumn("TOPONO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOPONO)
            Me.columnIUWITHLANDBOOK = New Global.System.Data.DataColumn("IUWITHLANDBOOK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIUWITHLANDBOOK)
            ' The final True argument makes this unique constraint the primary key, which
            ' Rows.Find in FindByBUILDINGID requires.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBUILDINGID}, true))
            ' With seed 1 and the default step of 1, ids are handed out as 1, 2, 3 and so on, in
            ' the order NewRow is called.
            Me.columnBUILDINGID.AutoIncrement = true
            Me.columnBUILDINGID.AutoIncrementSeed = 1
            Me.columnBUILDINGID.AllowDBNull = false
            Me.columnBUILDINGID.Unique = true
            ' Every building must belong to a land row, while ADDRESSID, the areas and the other
            ' scalar columns may stay null.
            Me.columnLANDID.AllowDBNull = false
            Me.columnBUILDNO.AllowDBNull = false
            ' Text longer than 50 characters in BUILDINGDESTINATION, or longer than 255 in TOPONO
            ' below, is rejected when it is assigned.
            Me.columnBUILDINGDESTINATION.MaxLength = 50
            Me.columnISLEGAL.AllowDBNull = false
            ' These defaults only matter for rows started with NewBuildingRow, because
            ' AddBuildingRow supplies ISLEGAL and IUWITHLANDBOOK explicitly.
            Me.columnISLEGAL.DefaultValue = CType(true,Boolean)
            Me.columnTOPONO.DefaultValue = ""
            Me.columnTOPONO.MaxLength = 255
            Me.columnIUWITHLANDBOOK.AllowDBNull = false
            Me.columnIUWITHLANDBOOK.DefaultValue = 0
        End Sub
        
        ''' <summary>
        ''' Returns a detached row that already has its auto-increment id and column defaults. It is
        ''' not part of Rows until it is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBuildingRow() As BuildingRow
            Return CType(Me.NewRow,BuildingRow)
        End Function
        
        ''' <summary>
        ''' NewRow calls this, so every row this table creates is a BuildingRow. The CType casts
        ''' throughout this class rely on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BuildingRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BuildingRow)
        End Function
        
        ''' <summary>
        ''' Calls the base first, so handlers of the untyped RowChanged event still run. It then
        ''' raises the typed event, wrapping the same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The typed event is raised only when it has at least one subscriber, so no event
            ' argument is built otherwise.
            If (Not (Me.BuildingRowChangedEvent) Is Nothing) Then
                RaiseEvent BuildingRowChanged(Me, New BuildingRowChangeEvent(CType(e.Row,BuildingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BuildingRowChangingEvent) Is Nothing) Then
                RaiseEvent BuildingRowChanging(Me, New BuildingRowChangeEvent(CType(e.Row,BuildingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BuildingRowDeletedEvent) Is Nothing) Then
                RaiseEvent BuildingRowDeleted(Me, New BuildingRowChangeEvent(CType(e.Row,BuildingRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the row is marked deleted, so handlers still see its current values. The
        ''' BuildingRowDeleting handler below depends on this.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BuildingRowDeletingEvent) Is Nothing) Then
                RaiseEvent BuildingRowDeleting(Me, New BuildingRowChangeEvent(CType(e.Row,BuildingRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the Rows collection, rather than only marking it Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBuildingRow(ByVal row As BuildingRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Describes the table for XML serialization as a type with fixed namespace and
        ''' tableTypeName attributes. It also makes sure the whole DataSet schema is present in xs
        ''' exactly once.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As CPXML = New CPXML()
            ' The first wildcard admits any number of elements from the XML Schema namespace,
            ' processed laxly. MaxOccurs set to Decimal.MaxValue stands for an unbounded count.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one element from the DataSet diffgram
            ' namespace. Its MaxOccurs is left at the default.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Fixed attribute values let a reader tie the serialized table to this DataSet's
            ' namespace and to the BuildingDataTable type.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BuildingDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' A fresh CPXML instance is used only to produce the DataSet schema that is compared
            ' with, or added to, xs.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A schema set may hold several schemas under one target namespace. The code only
            ' looks at those sharing the DataSet schema's namespace.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is written to s1 once. Each candidate schema is then
                    ' rewritten into s2, which is cleared first with SetLength(0).
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Byte comparison runs only when both serialized lengths match. For
                        ' example, 4,812 against 4,790 bytes skips straight to the next candidate.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams while their bytes agree. It stops either at
                            ' the first differing byte or when s1 is exhausted.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 means every byte matched, so an identical
                            ' schema is already in xs. The type is then returned without adding a
                            ' duplicate.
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
            ' Reached when no schema with the target namespace exists or none matched byte for
            ' byte, so the DataSet schema is added.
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
    Partial Public Class BuildingCommonPartsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column fields are set by InitClass in the parameterless constructor, and by InitVars
        ''' after cloning or deserialization.
        ''' </summary>
        Private columnBUILDINGCOMMONPARTID As Global.System.Data.DataColumn
        
        Private columnBUILDINGID As Global.System.Data.DataColumn
        
        Private columnCOMMONPARTTYPE As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' BeginInit and EndInit bracket InitClass, so the columns and constraint are set up as one
        ''' initialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BuildingCommonParts"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies the table's name, prefix and capacity from an existing table. It reads
        ''' table.DataSet, so table must belong to a DataSet. Columns are not copied here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only when the source table
            ' overrides its DataSet's value. Otherwise this table keeps inheriting the value from
            ' whatever DataSet it joins.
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
        
        ''' <summary>
        ''' The base constructor restores the columns from the serialized data. InitVars then binds
        ''' the column fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BUILDINGCOMMONPARTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUILDINGCOMMONPARTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BUILDINGIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUILDINGID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMMONPARTTYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMMONPARTTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the row at the given position. An index outside 0 to Count − 1 fails in the Rows
        ''' collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BuildingCommonPartsRow
            Get
                Return CType(Me.Rows(index),BuildingCommonPartsRow)
            End Get
        End Property
        
        Public Event BuildingCommonPartsRowChanging As BuildingCommonPartsRowChangeEventHandler
        
        Public Event BuildingCommonPartsRowChanged As BuildingCommonPartsRowChangeEventHandler
        
        Public Event BuildingCommonPartsRowDeleting As BuildingCommonPartsRowChangeEventHandler
        
        Public Event BuildingCommonPartsRowDeleted As BuildingCommonPartsRowChangeEventHandler
        
        ''' <summary>
        ''' Appends a row that should come from NewBuildingCommonPartsRow on this table. Adding
        ''' raises the changing and changed events and checks the key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBuildingCommonPartsRow(ByVal row As BuildingCommonPartsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Same pattern as AddBuildingRow: the key is left to auto-increment and the parent's first
        ''' column supplies BUILDINGID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBuildingCommonPartsRow(ByVal parentBuildingRowByBuildingBuildintCommonParts As BuildingRow, ByVal COMMONPARTTYPE As String) As BuildingCommonPartsRow
            Dim rowBuildingCommonPartsRow As BuildingCommonPartsRow = CType(Me.NewRow,BuildingCommonPartsRow)
            ' Slots follow InitClass order: BUILDINGCOMMONPARTID, BUILDINGID, COMMONPARTTYPE.
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, COMMONPARTTYPE}
            If (Not (parentBuildingRowByBuildingBuildintCommonParts) Is Nothing) Then
                ' BUILDINGID has no non-null rule in this table, so a missing parent building
                ' leaves the common part with an empty BUILDINGID.
                columnValuesArray(1) = parentBuildingRowByBuildingBuildintCommonParts(0)
            End If
            rowBuildingCommonPartsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBuildingCommonPartsRow)
            Return rowBuildingCommonPartsRow
        End Function
        
        ''' <summary>
        ''' Relies on the primary key declared in InitClass, and returns Nothing when the id is
        ''' absent.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByBUILDINGCOMMONPARTID(ByVal BUILDINGCOMMONPARTID As Integer) As BuildingCommonPartsRow
            Return CType(Me.Rows.Find(New Object() {BUILDINGCOMMONPARTID}),BuildingCommonPartsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Rebinds the clone's column fields through InitVars, as BuildingDataTable.Clone does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BuildingCommonPartsDataTable = CType(MyBase.Clone,BuildingCommonPartsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BuildingCommonPartsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBUILDINGCOMMONPARTID = MyBase.Columns("BUILDINGCOMMONPARTID")
            Me.columnBUILDINGID = MyBase.Columns("BUILDINGID")
            Me.columnCOMMONPARTTYPE = MyBase.Columns("COMMONPARTTYPE")
        End Sub
        
        ''' <summary>
        ''' The column order here is the order the three-slot value array in
        ''' AddBuildingCommonPartsRow assumes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBUILDINGCOMMONPARTID = New Global.System.Data.DataColumn("BUILDINGCOMMONPARTID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUILDINGCOMMONPARTID)
            Me.columnBUILDINGID = New Global.System.Data.DataColumn("BUILDINGID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUILDINGID)
            Me.columnCOMMONPARTTYPE = New Global.System.Data.DataColumn("COMMONPARTTYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMMONPARTTYPE)
            ' True marks BUILDINGCOMMONPARTID as the primary key, so Rows.Find can use it. Ids
            ' start at 1 and rise by 1 per NewRow.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBUILDINGCOMMONPARTID}, true))
            Me.columnBUILDINGCOMMONPARTID.AutoIncrement = true
            Me.columnBUILDINGCOMMONPARTID.AutoIncrementSeed = 1
            Me.columnBUILDINGCOMMONPARTID.AllowDBNull = false
            Me.columnBUILDINGCOMMONPARTID.Unique = true
            ' A COMMONPARTTYPE value longer than 50 characters is rejected on assignment.
            Me.columnCOMMONPARTTYPE.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBuildingCommonPartsRow() As BuildingCommonPartsRow
            Return CType(Me.NewRow,BuildingCommonPartsRow)
        End Function
        
        ''' <summary>
        ''' Makes NewRow produce BuildingCommonPartsRow instances, which the casts in this class
        ''' depend on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BuildingCommonPartsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BuildingCommonPartsRow)
        End Function
        
        ''' <summary>
        ''' Each override calls the base handler first, then raises the typed event only if it has
        ''' subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BuildingCommonPartsRowChangedEvent) Is Nothing) Then
                RaiseEvent BuildingCommonPartsRowChanged(Me, New BuildingCommonPartsRowChangeEvent(CType(e.Row,BuildingCommonPartsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BuildingCommonPartsRowChangingEvent) Is Nothing) Then
                RaiseEvent BuildingCommonPartsRowChanging(Me, New BuildingCommonPartsRowChangeEvent(CType(e.Row,BuildingCommonPartsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BuildingCommonPartsRowDeletedEvent) Is Nothing) Then
                RaiseEvent BuildingCommonPartsRowDeleted(Me, New BuildingCommonPartsRowChangeEvent(CType(e.Row,BuildingCommonPartsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BuildingCommonPartsRowDeletingEvent) Is Nothing) Then
                RaiseEvent BuildingCommonPartsRowDeleting(Me, New BuildingCommonPartsRowChangeEvent(CType(e.Row,BuildingCommonPartsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the row out of Rows entirely instead of marking it Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBuildingCommonPartsRow(ByVal row As BuildingCommonPartsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    Partial Public Class BuildingDataTable
        
        ''' <summary>
        ''' Runs from OnRowDeleting while the building is still present and not yet marked deleted.
        ''' The matching land row's BUILDINGLEGALAREA can therefore be adjusted using the building's
        ''' own LEGALAREA before it disappears.
        ''' </summary>
        Private Sub BuildingDataTable_BuildingRowDeleting(ByVal sender As Object, ByVal e As BuildingRowChangeEvent) Handles Me.BuildingRowDeleting
            'daca este doar o cladirea pe teren, la stergerea cladirii sterg si suprafata ocupata
            If _cpfile.Building.Select("LANDID=" & e.Row.LANDID).Length = 1 Then
                ' With no buildings left, the land's built area is cleared instead of being
                ' reduced.
                _cpfile.Land.FindByLANDID(e.Row.LANDID).SetBUILDINGLEGALAREANull()
            Else
                ' A building with a null LEGALAREA, or a parcel with no recorded building area,
                ' leaves the parcel's building area unchanged when other buildings remain on it.
                If Not e.Row.IsLEGALAREANull AndAlso Not _cpfile.Land.FindByLANDID(e.Row.LANDID).IsBUILDINGLEGALAREANull Then
                    ' The land's recorded built area is read once, then compared with and reduced
                    ' by this building's LEGALAREA.
                    Dim suprafataConstruita As Double = _cpfile.Land.FindByLANDID(e.Row.LANDID).BUILDINGLEGALAREA
                    ' An exact match, such as a land area of 45 and a building of 45, would leave
                    ' zero. The area is then cleared rather than stored as zero.
                    If suprafataConstruita = e.Row.LEGALAREA Then
                        _cpfile.Land.FindByLANDID(e.Row.LANDID).SetBUILDINGLEGALAREANull()
                    Else
                        ' Otherwise the building's share is subtracted. For example, a land area
                        ' of 120 with a 45 building leaves 75.
                        _cpfile.Land.FindByLANDID(e.Row.LANDID).BUILDINGLEGALAREA = suprafataConstruita - e.Row.LEGALAREA
                    End If
                End If
            End If
        End Sub
        
    End Class
    
End Class
