Option Strict Off
Option Explicit On

Partial Public Class CPXML
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AddressRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetPersonRows() As PersonRow()
            If (Me.Table.ChildRelations("AddressPerson") Is Nothing) Then
                Return New PersonRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("AddressPerson")),PersonRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BuildingRow
        Inherits Global.System.Data.DataRow
        
        Private tableBuilding As BuildingDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBuilding = CType(Me.Table,BuildingDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUILDINGID() As Integer
            Get
                Return CType(Me(Me.tableBuilding.BUILDINGIDColumn),Integer)
            End Get
            Set
                Me(Me.tableBuilding.BUILDINGIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LANDID() As Integer
            Get
                Return CType(Me(Me.tableBuilding.LANDIDColumn),Integer)
            End Get
            Set
                Me(Me.tableBuilding.LANDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ADDRESSID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.ADDRESSIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADDRESSID' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.ADDRESSIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUILDNO() As Integer
            Get
                Return CType(Me(Me.tableBuilding.BUILDNOColumn),Integer)
            End Get
            Set
                Me(Me.tableBuilding.BUILDNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MEASUREDAREA() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.MEASUREDAREAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MEASUREDAREA' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.MEASUREDAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTALAREA() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.TOTALAREAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTALAREA' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.TOTALAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUILDINGDESTINATION() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.BUILDINGDESTINATIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUILDINGDESTINATION' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.BUILDINGDESTINATIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LEVELSNO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.LEVELSNOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LEVELSNO' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.LEVELSNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IUNO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.IUNOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IUNO' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.IUNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TAXVALUE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.TAXVALUEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAXVALUE' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.TAXVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOTES() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.NOTESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOTES' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.NOTESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISLEGAL() As Boolean
            Get
                Return CType(Me(Me.tableBuilding.ISLEGALColumn),Boolean)
            End Get
            Set
                Me(Me.tableBuilding.ISLEGALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LEGALAREA() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.LEGALAREAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LEGALAREA' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.LEGALAREAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOPONO() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuilding.TOPONOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOPONO' in table 'Building' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuilding.TOPONOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IUWITHLANDBOOK() As Integer
            Get
                Return CType(Me(Me.tableBuilding.IUWITHLANDBOOKColumn),Integer)
            End Get
            Set
                Me(Me.tableBuilding.IUWITHLANDBOOKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LandRow() As LandRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ImmovableBuilding")),LandRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ImmovableBuilding"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressRow() As AddressRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Address_Building")),AddressRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Address_Building"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsADDRESSIDNull() As Boolean
            Return Me.IsNull(Me.tableBuilding.ADDRESSIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetADDRESSIDNull()
            Me(Me.tableBuilding.ADDRESSIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMEASUREDAREANull() As Boolean
            Return Me.IsNull(Me.tableBuilding.MEASUREDAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMEASUREDAREANull()
            Me(Me.tableBuilding.MEASUREDAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTALAREANull() As Boolean
            Return Me.IsNull(Me.tableBuilding.TOTALAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTALAREANull()
            Me(Me.tableBuilding.TOTALAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBUILDINGDESTINATIONNull() As Boolean
            Return Me.IsNull(Me.tableBuilding.BUILDINGDESTINATIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBUILDINGDESTINATIONNull()
            Me(Me.tableBuilding.BUILDINGDESTINATIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLEVELSNONull() As Boolean
            Return Me.IsNull(Me.tableBuilding.LEVELSNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLEVELSNONull()
            Me(Me.tableBuilding.LEVELSNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIUNONull() As Boolean
            Return Me.IsNull(Me.tableBuilding.IUNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIUNONull()
            Me(Me.tableBuilding.IUNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTAXVALUENull() As Boolean
            Return Me.IsNull(Me.tableBuilding.TAXVALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTAXVALUENull()
            Me(Me.tableBuilding.TAXVALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOTESNull() As Boolean
            Return Me.IsNull(Me.tableBuilding.NOTESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOTESNull()
            Me(Me.tableBuilding.NOTESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLEGALAREANull() As Boolean
            Return Me.IsNull(Me.tableBuilding.LEGALAREAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLEGALAREANull()
            Me(Me.tableBuilding.LEGALAREAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOPONONull() As Boolean
            Return Me.IsNull(Me.tableBuilding.TOPONOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOPONONull()
            Me(Me.tableBuilding.TOPONOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetIURows() As IURow()
            If (Me.Table.ChildRelations("BuildingIndividualUnit") Is Nothing) Then
                Return New IURow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("BuildingIndividualUnit")),IURow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetBuildingCommonPartsRows() As BuildingCommonPartsRow()
            If (Me.Table.ChildRelations("BuildingBuildintCommonParts") Is Nothing) Then
                Return New BuildingCommonPartsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("BuildingBuildintCommonParts")),BuildingCommonPartsRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetPointsRows() As PointsRow()
            If (Me.Table.ChildRelations("BuildingPoints") Is Nothing) Then
                Return New PointsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("BuildingPoints")),PointsRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BuildingCommonPartsRow
        Inherits Global.System.Data.DataRow
        
        Private tableBuildingCommonParts As BuildingCommonPartsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBuildingCommonParts = CType(Me.Table,BuildingCommonPartsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUILDINGCOMMONPARTID() As Integer
            Get
                Return CType(Me(Me.tableBuildingCommonParts.BUILDINGCOMMONPARTIDColumn),Integer)
            End Get
            Set
                Me(Me.tableBuildingCommonParts.BUILDINGCOMMONPARTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUILDINGID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBuildingCommonParts.BUILDINGIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUILDINGID' in table 'BuildingCommonParts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuildingCommonParts.BUILDINGIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMMONPARTTYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuildingCommonParts.COMMONPARTTYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMMONPARTTYPE' in table 'BuildingCommonParts' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuildingCommonParts.COMMONPARTTYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuildingRow() As BuildingRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BuildingBuildintCommonParts")),BuildingRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BuildingBuildintCommonParts"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBUILDINGIDNull() As Boolean
            Return Me.IsNull(Me.tableBuildingCommonParts.BUILDINGIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBUILDINGIDNull()
            Me(Me.tableBuildingCommonParts.BUILDINGIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMMONPARTTYPENull() As Boolean
            Return Me.IsNull(Me.tableBuildingCommonParts.COMMONPARTTYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMMONPARTTYPENull()
            Me(Me.tableBuildingCommonParts.COMMONPARTTYPEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DeedRow
        Inherits Global.System.Data.DataRow
        
        Private tableDeed As DeedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDeed = CType(Me.Table,DeedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEEDID() As Integer
            Get
                Return CType(Me(Me.tableDeed.DEEDIDColumn),Integer)
            End Get
            Set
                Me(Me.tableDeed.DEEDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEEDNUMBER() As String
            Get
                Return CType(Me(Me.tableDeed.DEEDNUMBERColumn),String)
            End Get
            Set
                Me(Me.tableDeed.DEEDNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEEDDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDeed.DEEDDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEEDDATE' in table 'Deed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDeed.DEEDDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEEDTYPE() As String
            Get
                Return CType(Me(Me.tableDeed.DEEDTYPEColumn),String)
            End Get
            Set
                Me(Me.tableDeed.DEEDTYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUTHORITY() As String
            Get
                Return CType(Me(Me.tableDeed.AUTHORITYColumn),String)
            End Get
            Set
                Me(Me.tableDeed.AUTHORITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FILEID() As Integer
            Get
                Return CType(Me(Me.tableDeed.FILEIDColumn),Integer)
            End Get
            Set
                Me(Me.tableDeed.FILEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FileDescriptionRow() As FileDescriptionRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Deed_FileDescription")),FileDescriptionRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Deed_FileDescription"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEEDDATENull() As Boolean
            Return Me.IsNull(Me.tableDeed.DEEDDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEEDDATENull()
            Me(Me.tableDeed.DEEDDATEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FileDescriptionRow
        Inherits Global.System.Data.DataRow
        
        Private tableFileDescription As FileDescriptionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFileDescription = CType(Me.Table,FileDescriptionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FILENAME() As String
            Get
                Return CType(Me(Me.tableFileDescription.FILENAMEColumn),String)
            End Get
            Set
                Me(Me.tableFileDescription.FILENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FILEVERSION() As String
            Get
                Try 
                    Return CType(Me(Me.tableFileDescription.FILEVERSIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FILEVERSION' in table 'FileDescription' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFileDescription.FILEVERSIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OPERATIONTYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableFileDescription.OPERATIONTYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OPERATIONTYPE' in table 'FileDescription' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFileDescription.OPERATIONTYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LICENSEDNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableFileDescription.LICENSEDNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LICENSEDNAME' in table 'FileDescription' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFileDescription.LICENSEDNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LICENSENUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tableFileDescription.LICENSENUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LICENSENUMBER' in table 'FileDescription' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFileDescription.LICENSENUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FILEID() As Integer
            Get
                Return CType(Me(Me.tableFileDescription.FILEIDColumn),Integer)
            End Get
            Set
                Me(Me.tableFileDescription.FILEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFILEVERSIONNull() As Boolean
            Return Me.IsNull(Me.tableFileDescription.FILEVERSIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFILEVERSIONNull()
            Me(Me.tableFileDescription.FILEVERSIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOPERATIONTYPENull() As Boolean
            Return Me.IsNull(Me.tableFileDescription.OPERATIONTYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOPERATIONTYPENull()
            Me(Me.tableFileDescription.OPERATIONTYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLICENSEDNAMENull() As Boolean
            Return Me.IsNull(Me.tableFileDescription.LICENSEDNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLICENSEDNAMENull()
            Me(Me.tableFileDescription.LICENSEDNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLICENSENUMBERNull() As Boolean
            Return Me.IsNull(Me.tableFileDescription.LICENSENUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLICENSENUMBERNull()
            Me(Me.tableFileDescription.LICENSENUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetLandRows() As LandRow()
            If (Me.Table.ChildRelations("FK_FileDescription_Land") Is Nothing) Then
                Return New LandRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_FileDescription_Land")),LandRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetPersonRows() As PersonRow()
            If (Me.Table.ChildRelations("FK_Person_FileDescription") Is Nothing) Then
                Return New PersonRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Person_FileDescription")),PersonRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetDeedRows() As DeedRow()
            If (Me.Table.ChildRelations("Deed_FileDescription") Is Nothing) Then
                Return New DeedRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Deed_FileDescription")),DeedRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LandRow
        Inherits Global.System.Data.DataRow
        
        Private tableLand As LandDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLand = CType(Me.Table,LandDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LANDID() As Integer
            Get
                Return CType(Me(Me.tableLand.LANDIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLand.LANDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PAPERCADNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableLand.PAPERCADNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAPERCADNO' in table 'Land' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLand.PAPERCADNOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
