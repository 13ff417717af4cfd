''' <summary>
''' Serializable data class whose four string properties, with version defaulting to "1.0", are
''' written by XmlSerializer as attributes.
''' </summary>
<Serializable()> Public Class PFintegranteCoordinado
    <System.Xml.Serialization.XmlAttribute()> Public Property version As String = "1.0"
    <System.Xml.Serialization.XmlAttribute()> Public Property ClaveVehicular As String
    <System.Xml.Serialization.XmlAttribute()> Public Property Placa As String
    <System.Xml.Serialization.XmlAttribute()> Public Property RFCPF As String

End Class
