Partial Public Class CPXML
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LandRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PAPERLANDBOOKNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableLand.PAPERLANDBOOKNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAPERLANDBOOKNO' in table 'Land' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLand.PAPERLANDBOOKNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOPONO() As String
            Get
                Try 
                    Return CType(Me(Me.tableLand.TOPONOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOPONO' in table 'Land' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLand.TOPONOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ADDRESSID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLand.ADDRESSIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADDRESSID' in table 'Land' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLand.ADDRESSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MEASUREDAREA() As Double
            Get
                Try 
                    Return CType(Me(Me.tableLand.MEASUREDAREAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MEASUREDAREA' in table 'Land' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLand.MEASUREDAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PARCELLEGALAREA() As Double
            Get
                Try 
                    Return CType(Me(Me.tableLand.PARCELLEGALAREAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PARCELLEGALAREA' in table 'Land' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLand.PARCELLEGALAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISNEW() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableLand.ISNEWColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISNEW' in table 'Land' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLand.ISNEWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FILEID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLand.FILEIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FILEID' in table 'Land' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLand.FILEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUILDINGLEGALAREA() As Double
            Get
                Try 
                    Return CType(Me(Me.tableLand.BUILDINGLEGALAREAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUILDINGLEGALAREA' in table 'Land' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLand.BUILDINGLEGALAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FileDescriptionRow() As FileDescriptionRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_FileDescription_Land")),FileDescriptionRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_FileDescription_Land"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressRow() As AddressRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("AddressImmovable")),AddressRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("AddressImmovable"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPAPERCADNONull() As Boolean
            Return Me.IsNull(Me.tableLand.PAPERCADNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPAPERCADNONull()
            Me(Me.tableLand.PAPERCADNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPAPERLANDBOOKNONull() As Boolean
            Return Me.IsNull(Me.tableLand.PAPERLANDBOOKNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPAPERLANDBOOKNONull()
            Me(Me.tableLand.PAPERLANDBOOKNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOPONONull() As Boolean
            Return Me.IsNull(Me.tableLand.TOPONOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOPONONull()
            Me(Me.tableLand.TOPONOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsADDRESSIDNull() As Boolean
            Return Me.IsNull(Me.tableLand.ADDRESSIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetADDRESSIDNull()
            Me(Me.tableLand.ADDRESSIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMEASUREDAREANull() As Boolean
            Return Me.IsNull(Me.tableLand.MEASUREDAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMEASUREDAREANull()
            Me(Me.tableLand.MEASUREDAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPARCELLEGALAREANull() As Boolean
            Return Me.IsNull(Me.tableLand.PARCELLEGALAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPARCELLEGALAREANull()
            Me(Me.tableLand.PARCELLEGALAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISNEWNull() As Boolean
            Return Me.IsNull(Me.tableLand.ISNEWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISNEWNull()
            Me(Me.tableLand.ISNEWColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFILEIDNull() As Boolean
            Return Me.IsNull(Me.tableLand.FILEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFILEIDNull()
            Me(Me.tableLand.FILEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBUILDINGLEGALAREANull() As Boolean
            Return Me.IsNull(Me.tableLand.BUILDINGLEGALAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBUILDINGLEGALAREANull()
            Me(Me.tableLand.BUILDINGLEGALAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetBuildingRows() As BuildingRow()
            If (Me.Table.ChildRelations("ImmovableBuilding") Is Nothing) Then
                Return New BuildingRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ImmovableBuilding")),BuildingRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetPointsRows() As PointsRow()
            If (Me.Table.ChildRelations("ImmovablePoints") Is Nothing) Then
                Return New PointsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ImmovablePoints")),PointsRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetParcelRows() As ParcelRow()
            If (Me.Table.ChildRelations("ImmovableParcel") Is Nothing) Then
                Return New ParcelRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ImmovableParcel")),ParcelRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetApprovalRows() As ApprovalRow()
            If (Me.Table.ChildRelations("Land_Approval") Is Nothing) Then
                Return New ApprovalRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Land_Approval")),ApprovalRow())
            End If
        End Function
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class IURow
        Inherits Global.System.Data.DataRow
        
        Private tableIU As IUDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIU = CType(Me.Table,IUDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IUID() As Integer
            Get
                Return CType(Me(Me.tableIU.IUIDColumn),Integer)
            End Get
            Set
                Me(Me.tableIU.IUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUILDINGID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableIU.BUILDINGIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUILDINGID' in table 'IU' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIU.BUILDINGIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDENTIFIER() As Integer
            Get
                Return CType(Me(Me.tableIU.IDENTIFIERColumn),Integer)
            End Get
            Set
                Me(Me.tableIU.IDENTIFIERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SECTION() As String
            Get
                If Me.IsSECTIONNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableIU.SECTIONColumn),String)
                End If
            End Get
            Set
                Me(Me.tableIU.SECTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableIU.APNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APNO' in table 'IU' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIU.APNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ENTRY() As String
            Get
                Try 
                    Return CType(Me(Me.tableIU.ENTRYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENTRY' in table 'IU' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIU.ENTRYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MEASUREDAREA() As Double
            Get
                Try 
                    Return CType(Me(Me.tableIU.MEASUREDAREAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MEASUREDAREA' in table 'IU' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIU.MEASUREDAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTALAREA() As Double
            Get
                Try 
                    Return CType(Me(Me.tableIU.TOTALAREAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTALAREA' in table 'IU' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIU.TOTALAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LANDINDIVISIONAREA() As String
            Get
                If Me.IsLANDINDIVISIONAREANull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableIU.LANDINDIVISIONAREAColumn),String)
                End If
            End Get
            Set
                Me(Me.tableIU.LANDINDIVISIONAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMMONPARTSAREA() As String
            Get
                If Me.IsCOMMONPARTSAREANull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableIU.COMMONPARTSAREAColumn),String)
                End If
            End Get
            Set
                Me(Me.tableIU.COMMONPARTSAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOTES() As String
            Get
                Try 
                    Return CType(Me(Me.tableIU.NOTESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOTES' in table 'IU' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIU.NOTESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FLOOR() As String
            Get
                If Me.IsFLOORNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableIU.FLOORColumn),String)
                End If
            End Get
            Set
                Me(Me.tableIU.FLOORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LANDDIVISIONTYPE() As String
            Get
                If Me.IsLANDDIVISIONTYPENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableIU.LANDDIVISIONTYPEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableIU.LANDDIVISIONTYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMMONPARTSTYPE() As String
            Get
                If Me.IsCOMMONPARTSTYPENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableIU.COMMONPARTSTYPEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableIU.COMMONPARTSTYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OLDIU() As String
            Get
                Try 
                    Return CType(Me(Me.tableIU.OLDIUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OLDIU' in table 'IU' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIU.OLDIUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOPONO() As String
            Get
                Try 
                    Return CType(Me(Me.tableIU.TOPONOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOPONO' in table 'IU' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIU.TOPONOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuildingRow() As BuildingRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BuildingIndividualUnit")),BuildingRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BuildingIndividualUnit"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBUILDINGIDNull() As Boolean
            Return Me.IsNull(Me.tableIU.BUILDINGIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBUILDINGIDNull()
            Me(Me.tableIU.BUILDINGIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSECTIONNull() As Boolean
            Return Me.IsNull(Me.tableIU.SECTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSECTIONNull()
            Me(Me.tableIU.SECTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPNONull() As Boolean
            Return Me.IsNull(Me.tableIU.APNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPNONull()
            Me(Me.tableIU.APNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsENTRYNull() As Boolean
            Return Me.IsNull(Me.tableIU.ENTRYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetENTRYNull()
            Me(Me.tableIU.ENTRYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMEASUREDAREANull() As Boolean
            Return Me.IsNull(Me.tableIU.MEASUREDAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMEASUREDAREANull()
            Me(Me.tableIU.MEASUREDAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTALAREANull() As Boolean
            Return Me.IsNull(Me.tableIU.TOTALAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTALAREANull()
            Me(Me.tableIU.TOTALAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLANDINDIVISIONAREANull() As Boolean
            Return Me.IsNull(Me.tableIU.LANDINDIVISIONAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLANDINDIVISIONAREANull()
            Me(Me.tableIU.LANDINDIVISIONAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMMONPARTSAREANull() As Boolean
            Return Me.IsNull(Me.tableIU.COMMONPARTSAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMMONPARTSAREANull()
            Me(Me.tableIU.COMMONPARTSAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOTESNull() As Boolean
            Return Me.IsNull(Me.tableIU.NOTESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOTESNull()
            Me(Me.tableIU.NOTESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFLOORNull() As Boolean
            Return Me.IsNull(Me.tableIU.FLOORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFLOORNull()
            Me(Me.tableIU.FLOORColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLANDDIVISIONTYPENull() As Boolean
            Return Me.IsNull(Me.tableIU.LANDDIVISIONTYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLANDDIVISIONTYPENull()
            Me(Me.tableIU.LANDDIVISIONTYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMMONPARTSTYPENull() As Boolean
            Return Me.IsNull(Me.tableIU.COMMONPARTSTYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMMONPARTSTYPENull()
            Me(Me.tableIU.COMMONPARTSTYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOLDIUNull() As Boolean
            Return Me.IsNull(Me.tableIU.OLDIUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOLDIUNull()
            Me(Me.tableIU.OLDIUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOPONONull() As Boolean
            Return Me.IsNull(Me.tableIU.TOPONOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOPONONull()
            Me(Me.tableIU.TOPONOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ParcelRow
        Inherits Global.System.Data.DataRow
        
        Private tableParcel As ParcelDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableParcel = CType(Me.Table,ParcelDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PARCELID() As Integer
            Get
                Return CType(Me(Me.tableParcel.PARCELIDColumn),Integer)
            End Get
            Set
                Me(Me.tableParcel.PARCELIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LANDID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableParcel.LANDIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LANDID' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.LANDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUMBER() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableParcel.NUMBERColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUMBER' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.NUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MEASUREDAREA() As Double
            Get
                Try 
                    Return CType(Me(Me.tableParcel.MEASUREDAREAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MEASUREDAREA' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.MEASUREDAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USECATEGORY() As String
            Get
                Try 
                    Return CType(Me(Me.tableParcel.USECATEGORYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USECATEGORY' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.USECATEGORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INTRAVILAN() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableParcel.INTRAVILANColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INTRAVILAN' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.INTRAVILANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TAXVALUE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableParcel.TAXVALUEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAXVALUE' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.TAXVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TITLENO() As String
            Get
                Try 
                    Return CType(Me(Me.tableParcel.TITLENOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TITLENO' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.TITLENOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LANDPLOTNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableParcel.LANDPLOTNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LANDPLOTNO' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.LANDPLOTNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PARCELNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableParcel.PARCELNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PARCELNO' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.PARCELNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOTES() As String
            Get
                Try 
                    Return CType(Me(Me.tableParcel.NOTESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOTES' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.NOTESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOPONO() As String
            Get
                Try 
                    Return CType(Me(Me.tableParcel.TOPONOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOPONO' in table 'Parcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParcel.TOPONOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LandRow() As LandRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ImmovableParcel")),LandRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ImmovableParcel"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLANDIDNull() As Boolean
            Return Me.IsNull(Me.tableParcel.LANDIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLANDIDNull()
            Me(Me.tableParcel.LANDIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUMBERNull() As Boolean
            Return Me.IsNull(Me.tableParcel.NUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUMBERNull()
            Me(Me.tableParcel.NUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMEASUREDAREANull() As Boolean
            Return Me.IsNull(Me.tableParcel.MEASUREDAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMEASUREDAREANull()
            Me(Me.tableParcel.MEASUREDAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSECATEGORYNull() As Boolean
            Return Me.IsNull(Me.tableParcel.USECATEGORYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSECATEGORYNull()
            Me(Me.tableParcel.USECATEGORYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINTRAVILANNull() As Boolean
            Return Me.IsNull(Me.tableParcel.INTRAVILANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINTRAVILANNull()
            Me(Me.tableParcel.INTRAVILANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTAXVALUENull() As Boolean
            Return Me.IsNull(Me.tableParcel.TAXVALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTAXVALUENull()
            Me(Me.tableParcel.TAXVALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTITLENONull() As Boolean
            Return Me.IsNull(Me.tableParcel.TITLENOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTITLENONull()
            Me(Me.tableParcel.TITLENOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLANDPLOTNONull() As Boolean
            Return Me.IsNull(Me.tableParcel.LANDPLOTNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLANDPLOTNONull()
            Me(Me.tableParcel.LANDPLOTNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPARCELNONull() As Boolean
            Return Me.IsNull(Me.tableParcel.PARCELNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPARCELNONull()
            Me(Me.tableParcel.PARCELNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOTESNull() As Boolean
            Return Me.IsNull(Me.tableParcel.NOTESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOTESNull()
            Me(Me.tableParcel.NOTESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOPONONull() As Boolean
            Return Me.IsNull(Me.tableParcel.TOPONOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOPONONull()
            Me(Me.tableParcel.TOPONOColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class PersonRow
        Inherits Global.System.Data.DataRow
        
        Private tablePerson As PersonDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePerson = CType(Me.Table,PersonDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PERSONID() As Integer
            Get
                Return CType(Me(Me.tablePerson.PERSONIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePerson.PERSONIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ADDRESSID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePerson.ADDRESSIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADDRESSID' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.ADDRESSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FILEID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePerson.FILEIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FILEID' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.FILEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISPHYSICAL() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePerson.ISPHYSICALColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISPHYSICAL' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.ISPHYSICALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FIRSTNAME() As String
            Get
                Return CType(Me(Me.tablePerson.FIRSTNAMEColumn),String)
            End Get
            Set
                Me(Me.tablePerson.FIRSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.LASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LASTNAME' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.LASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.IDCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDCODE' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.IDCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PREVIOUSLASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.PREVIOUSLASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PREVIOUSLASTNAME' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.PREVIOUSLASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FATHERINITIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.FATHERINITIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FATHERINITIAL' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.FATHERINITIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CITIZENSHIPCOUNTRY() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.CITIZENSHIPCOUNTRYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CITIZENSHIPCOUNTRY' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.CITIZENSHIPCOUNTRYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDCARDTYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.IDCARDTYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDCARDTYPE' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.IDCARDTYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDCARDSERIALNO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.IDCARDSERIALNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDCARDSERIALNO' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.IDCARDSERIALNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDCARDNUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.IDCARDNUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDCARDNUMBER' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.IDCARDNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOTES() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.NOTESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOTES' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.NOTESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHONE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.PHONEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHONE' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.PHONEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EMAIL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.EMAILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMAIL' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.EMAILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressRow() As AddressRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("AddressPerson")),AddressRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("AddressPerson"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FileDescriptionRow() As FileDescriptionRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Person_FileDescription")),FileDescriptionRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Person_FileDescription"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsADDRESSIDNull() As Boolean
            Return Me.IsNull(Me.tablePerson.ADDRESSIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetADDRESSIDNull()
            Me(Me.tablePerson.ADDRESSIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFILEIDNull() As Boolean
            Return Me.IsNull(Me.tablePerson.FILEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFILEIDNull()
            Me(Me.tablePerson.FILEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISPHYSICALNull() As Boolean
            Return Me.IsNull(Me.tablePerson.ISPHYSICALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISPHYSICALNull()
            Me(Me.tablePerson.ISPHYSICALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLASTNAMENull() As Boolean
            Return Me.IsNull(Me.tablePerson.LASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLASTNAMENull()
            Me(Me.tablePerson.LASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDCODENull() As Boolean
            Return Me.IsNull(Me.tablePerson.IDCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDCODENull()
            Me(Me.tablePerson.IDCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPREVIOUSLASTNAMENull() As Boolean
            Return Me.IsNull(Me.tablePerson.PREVIOUSLASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPREVIOUSLASTNAMENull()
            Me(Me.tablePerson.PREVIOUSLASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFATHERINITIALNull() As Boolean
            Return Me.IsNull(Me.tablePerson.FATHERINITIALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFATHERINITIALNull()
            Me(Me.tablePerson.FATHERINITIALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCITIZENSHIPCOUNTRYNull() As Boolean
            Return Me.IsNull(Me.tablePerson.CITIZENSHIPCOUNTRYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCITIZENSHIPCOUNTRYNull()
            Me(Me.tablePerson.CITIZENSHIPCOUNTRYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDCARDTYPENull() As Boolean
            Return Me.IsNull(Me.tablePerson.IDCARDTYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDCARDTYPENull()
            Me(Me.tablePerson.IDCARDTYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDCARDSERIALNONull() As Boolean
            Return Me.IsNull(Me.tablePerson.IDCARDSERIALNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDCARDSERIALNONull()
            Me(Me.tablePerson.IDCARDSERIALNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDCARDNUMBERNull() As Boolean
            Return Me.IsNull(Me.tablePerson.IDCARDNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDCARDNUMBERNull()
            Me(Me.tablePerson.IDCARDNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOTESNull() As Boolean
            Return Me.IsNull(Me.tablePerson.NOTESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOTESNull()
            Me(Me.tablePerson.NOTESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHONENull() As Boolean
            Return Me.IsNull(Me.tablePerson.PHONEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHONENull()
            Me(Me.tablePerson.PHONEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEMAILNull() As Boolean
            Return Me.IsNull(Me.tablePerson.EMAILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEMAILNull()
            Me(Me.tablePerson.EMAILColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
