' Gives the CPXML data set strongly typed row access for its Points and Approval tables, and typed
' event data for row-change notifications on eleven of its tables. PointsRow and ApprovalRow store
' their owning typed table when the table builds them, then read and write each cell through that
' table's column objects, converting between the stored Object and the property's type. Each
' nullable column has a paired Is...Null test and Set...Null writer, and callers must use the test
' before reading most typed properties, because a DBNull cell makes the getter throw. Parent-row
' properties follow named relations to LandRow or BuildingRow. Each ...RowChangeEventHandler
' delegate receives a matching ...RowChangeEvent that pairs one typed row with the DataRowAction
' that was applied to it.
Option Strict Off
Option Explicit On

Partial Public Class CPXML
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' A handler with this signature receives the AddressRow involved and the action applied to it,
    ''' packed in an AddressRowChangeEvent, instead of the untyped DataRowChangeEventArgs.
    ''' </summary>
    Public Delegate Sub AddressRowChangeEventHandler(ByVal sender As Object, ByVal e As AddressRowChangeEvent)
    
    Public Delegate Sub BuildingRowChangeEventHandler(ByVal sender As Object, ByVal e As BuildingRowChangeEvent)
    
    ''' <summary>
    ''' Same shape as the other handler delegates. Only the event-data type differs, so a handler
    ''' written for one table cannot be attached where another table's delegate is expected.
    ''' </summary>
    Public Delegate Sub BuildingCommonPartsRowChangeEventHandler(ByVal sender As Object, ByVal e As BuildingCommonPartsRowChangeEvent)
    
    Public Delegate Sub DeedRowChangeEventHandler(ByVal sender As Object, ByVal e As DeedRowChangeEvent)
    
    Public Delegate Sub FileDescriptionRowChangeEventHandler(ByVal sender As Object, ByVal e As FileDescriptionRowChangeEvent)
    
    Public Delegate Sub LandRowChangeEventHandler(ByVal sender As Object, ByVal e As LandRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for IURowChangeEvent, whose row and action properties are defined further
    ''' down.
    ''' </summary>
    Public Delegate Sub IURowChangeEventHandler(ByVal sender As Object, ByVal e As IURowChangeEvent)
    
    Public Delegate Sub ParcelRowChangeEventHandler(ByVal sender As Object, ByVal e As ParcelRowChangeEvent)
    
    Public Delegate Sub PersonRowChangeEventHandler(ByVal sender As Object, ByVal e As PersonRowChangeEvent)
    
    Public Delegate Sub PointsRowChangeEventHandler(ByVal sender As Object, ByVal e As PointsRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for ApprovalRowChangeEvent, which carries an ApprovalRow like the one
    ''' defined in this class.
    ''' </summary>
    Public Delegate Sub ApprovalRowChangeEventHandler(ByVal sender As Object, ByVal e As ApprovalRowChangeEvent)
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PointsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Holds the owning table, cast to its typed form once in the constructor. Every property
        ''' and null helper below reads its column objects from this field, so none of them has to
        ''' cast Me.Table again.
        ''' </summary>
        Private tablePoints As PointsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast throws InvalidCastException unless the row's table is a PointsDataTable, so
            ' this row type can only live in that table.
            Me.tablePoints = CType(Me.Table,PointsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property POINTID() As Integer
            Get
                ' POINTID has no Try block and no Is...Null helper. A DBNull cell here surfaces as
                ' a plain InvalidCastException from CType, not as the StrongTypingException that
                ' the other columns raise.
                Return CType(Me(Me.tablePoints.POINTIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePoints.POINTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IMMOVABLEID() As Integer
            Get
                Try 
                    ' CType cannot turn DBNull into Integer and throws InvalidCastException. The
                    ' Catch below rewraps it as a StrongTypingException that names the column and
                    ' keeps the original as the inner exception. For example, a new row with no
                    ' IMMOVABLEID assigned throws here, while IsIMMOVABLEIDNull returns True.
                    Return CType(Me(Me.tablePoints.IMMOVABLEIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IMMOVABLEID' in table 'Points' is DBNull.", e)
                End Try
            End Get
            Set
                ' Storing any Integer, including 0, replaces DBNull, so IsIMMOVABLEIDNull then
                ' returns False. Only SetIMMOVABLEIDNull puts the cell back to null.
                Me(Me.tablePoints.IMMOVABLEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUILDINGID() As Integer
            Get
                Try 
                    ' Same guard as IMMOVABLEID. Check IsBUILDINGIDNull first when the cell may be
                    ' empty.
                    Return CType(Me(Me.tablePoints.BUILDINGIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUILDINGID' in table 'Points' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePoints.BUILDINGIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NO() As String
            Get
                Try 
                    ' NO is a String column, but unlike the Approval text columns it does not fall
                    ' back to String.Empty: a DBNull cell throws StrongTypingException.
                    Return CType(Me(Me.tablePoints.NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NO' in table 'Points' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePoints.NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property X() As Double
            Get
                Try 
                    ' A cell holding 12.5 returns 12.5. A DBNull cell raises
                    ' StrongTypingException, so test IsXNull before reading when the value may be
                    ' missing.
                    Return CType(Me(Me.tablePoints.XColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'X' in table 'Points' is DBNull.", e)
                End Try
            End Get
            Set
                ' The Double is boxed into the cell, and the DataTable checks it against the
                ' column's declared type.
                Me(Me.tablePoints.XColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Y() As Double
            Get
                Try 
                    ' Reads the same way as X: the cell's value is returned unchanged, and DBNull
                    ' becomes StrongTypingException.
                    Return CType(Me(Me.tablePoints.YColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Y' in table 'Points' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePoints.YColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LandRow() As LandRow
            Get
                ' GetParentRow follows the relation named ImmovablePoints from this row to its
                ' parent and returns Nothing when no parent row matches the linking values. The
                ' name is looked up on every call and must match the relation defined on the data
                ' set.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ImmovablePoints")),LandRow)
            End Get
            Set
                ' SetParentRow copies the given parent's key values into this row's columns linked
                ' by the relation. Assigning a row therefore changes this row's own cells.
                Me.SetParentRow(value, Me.Table.ParentRelations("ImmovablePoints"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuildingRow() As BuildingRow
            Get
                ' A second, independent parent link, through the relation named BuildingPoints. A
                ' points row can have a Land parent, a Building parent, both or neither.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BuildingPoints")),BuildingRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BuildingPoints"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIMMOVABLEIDNull() As Boolean
            ' Call this before reading IMMOVABLEID. It reports DBNull without the exception that
            ' the typed getter would throw.
            Return Me.IsNull(Me.tablePoints.IMMOVABLEIDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIMMOVABLEIDNull()
            ' Convert.DBNull is DBNull.Value. Writing it marks the cell as null, and afterwards
            ' reading IMMOVABLEID throws until a value is stored again.
            Me(Me.tablePoints.IMMOVABLEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBUILDINGIDNull() As Boolean
            Return Me.IsNull(Me.tablePoints.BUILDINGIDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBUILDINGIDNull()
            ' Clears BUILDINGID to DBNull, after which IsBUILDINGIDNull returns True.
            Me(Me.tablePoints.BUILDINGIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNONull() As Boolean
            ' Tests for DBNull only. An empty string stored in NO counts as not null.
            Return Me.IsNull(Me.tablePoints.NOColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNONull()
            Me(Me.tablePoints.NOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXNull() As Boolean
            ' Guard for reading X: True means the X getter would throw.
            Return Me.IsNull(Me.tablePoints.XColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXNull()
            ' Clears X to DBNull. This is the only way through this class to empty X, because the
            ' property setter accepts only a Double.
            Me(Me.tablePoints.XColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYNull() As Boolean
            ' Guard for reading Y, in the same way as IsXNull.
            Return Me.IsNull(Me.tablePoints.YColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYNull()
            Me(Me.tablePoints.YColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ApprovalRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Holds the owning table, cast once in the constructor and then used by every column
        ''' accessor in this row.
        ''' </summary>
        Private tableApproval As ApprovalDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Throws InvalidCastException unless the row's table is an ApprovalDataTable.
            Me.tableApproval = CType(Me.Table,ApprovalDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APPROVALID() As Integer
            Get
                ' APPROVALID, like POINTID, has no Try block. DBNull surfaces as
                ' InvalidCastException, and no null helper exists for it.
                Return CType(Me(Me.tableApproval.APPROVALIDColumn),Integer)
            End Get
            Set
                Me(Me.tableApproval.APPROVALIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LANDID() As Integer
            Get
                Try 
                    ' LANDID wraps the DBNull failure in StrongTypingException. Use IsLANDIDNull
                    ' first when the approval may have no land link.
                    Return CType(Me(Me.tableApproval.LANDIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LANDID' in table 'Approval' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApproval.LANDIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EXECUTANT() As String
            Get
                ' This getter checks for null before casting, so a DBNull EXECUTANT reads as
                ' String.Empty instead of throwing. Callers cannot tell a null cell from a stored
                ' empty string through this property and must use IsEXECUTANTNull for that.
                If Me.IsEXECUTANTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableApproval.EXECUTANTColumn),String)
                End If
            End Get
            Set
                ' Storing "" writes a real value. IsEXECUTANTNull turns False, although the getter
                ' returns "" exactly as it did while the cell was null.
                Me(Me.tableApproval.EXECUTANTColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BENEFICIARY() As String
            Get
                ' Same fallback as EXECUTANT: a null BENEFICIARY reads as String.Empty.
                If Me.IsBENEFICIARYNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableApproval.BENEFICIARYColumn),String)
                End If
            End Get
            Set
                Me(Me.tableApproval.BENEFICIARYColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NAME() As String
            Get
                ' A null NAME reads as String.Empty. Only IsNAMENull distinguishes it from a
                ' stored empty name.
                If Me.IsNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableApproval.NAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableApproval.NAMEColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PURPOSE() As String
            Get
                ' A null PURPOSE reads as String.Empty, in the same way as the other three text
                ' columns above.
                If Me.IsPURPOSENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableApproval.PURPOSEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableApproval.PURPOSEColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APPROVALDATE() As Date
            Get
                Try 
                    ' Unlike the text columns above, a DBNull date throws StrongTypingException.
                    ' Test IsAPPROVALDATENull first when the date may be unset.
                    Return CType(Me(Me.tableApproval.APPROVALDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APPROVALDATE' in table 'Approval' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApproval.APPROVALDATEColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APPROVALNO() As String
            Get
                Try 
                    ' APPROVALNO is a String but does not fall back to String.Empty. DBNull
                    ' throws, as the Points text column NO does.
                    Return CType(Me(Me.tableApproval.APPROVALNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APPROVALNO' in table 'Approval' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApproval.APPROVALNOColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APPROVALISSUEDBY() As String
            Get
                Try 
                    ' Same behaviour as APPROVALNO: an unset value throws StrongTypingException
                    ' rather than returning an empty string.
                    Return CType(Me(Me.tableApproval.APPROVALISSUEDBYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APPROVALISSUEDBY' in table 'Approval' is DBNull.", e
                                )
                End Try
            End Get
            Set
                Me(Me.tableApproval.APPROVALISSUEDBYColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LandRow() As LandRow
            Get
                ' Follows the relation named Land_Approval to the parent land row, returning
                ' Nothing when no parent matches.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Land_Approval")),LandRow)
            End Get
            Set
                ' Copies the parent land row's key values into this row's columns linked by
                ' Land_Approval.
                Me.SetParentRow(value, Me.Table.ParentRelations("Land_Approval"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLANDIDNull() As Boolean
            ' Guard for LANDID, whose getter throws on DBNull.
            Return Me.IsNull(Me.tableApproval.LANDIDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLANDIDNull()
            Me(Me.tableApproval.LANDIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEXECUTANTNull() As Boolean
            ' The only way to tell a null EXECUTANT from an empty one, because the property
            ' returns String.Empty in both cases.
            Return Me.IsNull(Me.tableApproval.EXECUTANTColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEXECUTANTNull()
            ' After this call EXECUTANT still reads as String.Empty, but IsEXECUTANTNull returns
            ' True.
            Me(Me.tableApproval.EXECUTANTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBENEFICIARYNull() As Boolean
            Return Me.IsNull(Me.tableApproval.BENEFICIARYColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBENEFICIARYNull()
            Me(Me.tableApproval.BENEFICIARYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNAMENull() As Boolean
            Return Me.IsNull(Me.tableApproval.NAMEColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNAMENull()
            Me(Me.tableApproval.NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPURPOSENull() As Boolean
            Return Me.IsNull(Me.tableApproval.PURPOSEColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPURPOSENull()
            Me(Me.tableApproval.PURPOSEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPPROVALDATENull() As Boolean
            ' Guard for APPROVALDATE, whose getter throws on DBNull.
            Return Me.IsNull(Me.tableApproval.APPROVALDATEColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPPROVALDATENull()
            Me(Me.tableApproval.APPROVALDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPPROVALNONull() As Boolean
            ' Guard for APPROVALNO, whose getter throws rather than defaulting.
            Return Me.IsNull(Me.tableApproval.APPROVALNOColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPPROVALNONull()
            Me(Me.tableApproval.APPROVALNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPPROVALISSUEDBYNull() As Boolean
            ' Guard for APPROVALISSUEDBY, whose getter throws rather than defaulting.
            Return Me.IsNull(Me.tableApproval.APPROVALISSUEDBYColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPPROVALISSUEDBYNull()
            ' Returns APPROVALISSUEDBY to DBNull. Reading the property afterwards throws
            ' StrongTypingException.
            Me(Me.tableApproval.APPROVALISSUEDBYColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AddressRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Set only in the constructor and exposed through a read-only property, so each instance
        ''' keeps the row it was created with.
        ''' </summary>
        Private eventRow As AddressRow
        
        ''' <summary>
        ''' The DataRowAction, such as Add, Change or Delete, that was applied to the row.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AddressRow, ByVal action As Global.System.Data.DataRowAction)
            ' EventArgs needs no arguments. The row and action are stored unchanged, and a Nothing
            ' row is accepted without a check.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AddressRow
            Get
                ' Returns the stored row itself, so a handler that edits it changes the row in the
                ' table.
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BuildingRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Event data for BuildingRow changes. It holds the affected row and the action, both fixed
        ''' at construction.
        ''' </summary>
        Private eventRow As BuildingRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BuildingRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BuildingRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BuildingCommonPartsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Event data for BuildingCommonPartsRow changes, with the same fixed row-and-action pair
        ''' as the other event classes.
        ''' </summary>
        Private eventRow As BuildingCommonPartsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BuildingCommonPartsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BuildingCommonPartsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DeedRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Stores the DeedRow the notification concerns. Nothing replaces it after construction.
        ''' </summary>
        Private eventRow As DeedRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DeedRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DeedRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FileDescriptionRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Stores the FileDescriptionRow the notification concerns, read back through Row.
        ''' </summary>
        Private eventRow As FileDescriptionRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FileDescriptionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FileDescriptionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LandRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Stores the LandRow for the notification. PointsRow and ApprovalRow reach LandRow through
        ''' their parent-relation properties.
        ''' </summary>
        Private eventRow As LandRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LandRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LandRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class IURowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Stores the IURow for the notification, paired with the action field below.
        ''' </summary>
        Private eventRow As IURow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As IURow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As IURow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ParcelRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Stores the ParcelRow for the notification.
        ''' </summary>
        Private eventRow As ParcelRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ParcelRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ParcelRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PersonRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Stores the PersonRow for the notification.
        ''' </summary>
        Private eventRow As PersonRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PersonRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PersonRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PointsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Stores the PointsRow whose change is being reported. Its typed properties are available
        ''' to handlers through Row.
        ''' </summary>
        Private eventRow As PointsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PointsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PointsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ApprovalRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Stores the ApprovalRow whose change is being reported. Handlers reading its text columns
        ''' through Row see String.Empty for nulls.
        ''' </summary>
        Private eventRow As ApprovalRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ApprovalRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ApprovalRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' Lets handlers branch on the kind of change. For example, a Delete action means
                ' the row's current values can no longer be read through its typed properties.
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
