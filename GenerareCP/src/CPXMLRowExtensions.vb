Imports System.Runtime.CompilerServices

Namespace Common
    ''' <summary>
    ''' Typed reads for the rows that frmMain reaches through Rows(0), which hands back a plain
    ''' DataRow.
    ''' </summary>
    Public Module CPXMLRowExtensions
        <Extension()> _
        Public Function OPERATIONTYPE(ByVal row As DataRow) As String
            Return CType(row, CPXML.FileDescriptionRow).OPERATIONTYPE
        End Function

        <Extension()> _
        Public Function ISNEW(ByVal row As DataRow) As Boolean
            Return CType(row, CPXML.LandRow).ISNEW
        End Function
    End Module
End Namespace
