' Shapes a vehicle destruction certificate for XmlSerializer. The root carries Version, Serie and
' NumFolDesVeh attributes and nests a VehiculoDestruido element and an InformacionAduanera
' element, each made only of string attributes. Version starts at 1.0 unless overwritten.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<SerializableAttribute()>
Public Class CertificadoDestruccion
    <DataMember>
    <XmlAttributeAttribute("Version")>
    Public Property Version As String = "1.0"

    <DataMember>
    <XmlAttributeAttribute("Serie")>
    Public Property Serie As String

    <DataMember>
    <XmlAttributeAttribute("NumFolDesVeh")>
    Public Property NumFolDesVeh As String

    Public Property VehiculoDestruido As CertificadoDestruccionVehiculoDestruido
    Public Property InformacionAduanera As CertificadoDestruccionInformacionAduanera

End Class

<SerializableAttribute()>
Public Class CertificadoDestruccionInformacionAduanera

    <XmlAttributeAttribute("NumPedImp")>
    Public Property NumPedImp As String

    Private _Fecha As String
    <XmlAttributeAttribute>
    Public Property Fecha As String
        Get
            Return _Fecha
        End Get
        Set(value As String)
            ' Every assignment passes the text through CDate2 and Date2Str, including the one
            ' XmlSerializer makes while reading. The getter therefore returns the yyyy-MM-dd
            ' rewrite rather than the text given.
            _Fecha = Utilities.Date2Str(CDate2(value), "yyyy-MM-dd")
        End Set
    End Property

    <XmlAttributeAttribute("Aduana")>
    Public Property Aduana As String

End Class

<SerializableAttribute()>
Public Class CertificadoDestruccionVehiculoDestruido
    <DataMember>
    <XmlAttributeAttribute("Marca")>
    Public Property Marca As String

    <XmlAttributeAttribute>
    Public Property TipooClase As String

    ''' <summary>
    ''' No name is given, so the attribute is written as Año, ñ included, exactly as the property is
    ''' spelled.
    ''' </summary>
    <XmlAttributeAttribute>
    Public Property Año As String

    <XmlAttributeAttribute>
    Public Property Modelo As String

    <XmlAttributeAttribute>
    Public Property NIV As String

    <XmlAttributeAttribute>
    Public Property NumSerie As String

    <XmlAttributeAttribute>
    Public Property NumPlacas As String

    <XmlAttributeAttribute>
    Public Property NumMotor As String

    <XmlAttributeAttribute>
    Public Property NumFolTarjCir As String

End Class
