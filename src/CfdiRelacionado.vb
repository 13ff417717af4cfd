' XML shape for related references: repeated CfdiRelacionado elements, each with a UUID, under one
' TipoRelacion attribute.
Imports System.Xml.Serialization

<Serializable()>
Public Class CfdiRelacionado
    <XmlIgnore()>
    Public Property ID As String

    <XmlAttribute()>
    Public Property UUID As String
End Class

<Serializable()>
Public Class CfdiRelacionados
    <XmlElement("CfdiRelacionado")>
    Public Property CfdiRelacionado() As List(Of CfdiRelacionado)

    <XmlAttribute()>
    Public Property TipoRelacion() As String
End Class
