' Holds issuer data written as the XML attributes Curp, RegistroPatronal and RfcPatronOrigen, with
' one nested EntidadSNCF element.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<Serializable()>
Public Class EmisorNomina1_2
    <DataMember()> <XmlAttribute("Curp")> Public Property CURP As String
    <DataMember()> <XmlAttribute()> Public Property RegistroPatronal As String
    <DataMember()> <XmlAttribute()> Public Property RfcPatronOrigen As String ''    (tc652:RFC inscrito en el SAT)'
    <XmlElement()> Public Property EntidadSNCF As EntidadSNCF

End Class
