' Wraps a single CPXML object so it can be serialized through ISerializable. GetObjectData stores
' it under the key "date", and the protected constructor reads it back from that same key, so the
' two names must stay identical.
Imports System.Runtime.Serialization
<Serializable()> _
Public Class SalvareTemporara
    Implements ISerializable

#Region "Proprietati"
    Private cpfFisier As CPXML = Nothing
    Public Property CPFile() As CPXML
        Get
            Return cpfFisier
        End Get
        Set(ByVal value As CPXML)
            cpfFisier = value
        End Set
    End Property
#End Region

#Region "Functii/Proceduri"
    Public Sub New()
    End Sub

    Public Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements System.Runtime.Serialization.ISerializable.GetObjectData
        ' cpfFisier.GetType() needs an object, so CPFile must be set before serializing.
        info.AddValue("date", cpfFisier, cpfFisier.GetType())
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        cpfFisier = CType(info.GetValue("date", GetType(CPXML)), CPXML)
    End Sub
#End Region
End Class
