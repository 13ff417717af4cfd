''' <summary>
''' Classes that XmlSerializer maps to and from XML, plus two in-memory holders used while scanning
''' a folder of invoices. In the serializable classes most properties become attributes under the
''' name given in XmlAttribute, ID properties stay in memory only, and lists become either a wrapped
''' array (ValesDeDespensa.Conceptos) or bare repeated elements (VehiculoUsado.InformacionAduanera).
''' ProductosRepetidos is filled by AnalizarCarpeta with NoIdentificacion values that more than one
''' product shares. ReporteXML is created fresh by AnalizarCarpeta, updated once per file by
''' analizarFactura, and read by MostrarReporte and crearZipXMLError.
''' </summary>
<Serializable()> _
Public Class DatoTransito
    ''' <summary>
    ''' XmlSerializer ignores DataMember; the XML name comes only from XmlAttribute. A Nothing
    ''' string attribute, here and in the other string properties, is left out of the output.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Via")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property Via As String

    <System.Xml.Serialization.XmlAttribute("TipoId")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property TipoId As String

    <System.Xml.Serialization.XmlAttribute("NumeroId")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property NumeroId As String

    <System.Xml.Serialization.XmlAttribute("Nacionalidad")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property Nacionalidad As String


    <System.Xml.Serialization.XmlAttribute("EmpresaTransporte")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property EmpresaTransporte As String

    <System.Xml.Serialization.XmlAttribute("IdTransporte")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property IdTransporte As String
End Class

<Serializable()> _
Public Class ValesDeDespensa
    ''' <summary>
    ''' Written as "1.0" unless set otherwise.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("version")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property version As String = "1.0"

    <System.Xml.Serialization.XmlAttribute("tipoOperacion")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property tipoOperacion As String

    <System.Xml.Serialization.XmlAttribute("registroPatronal")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property registroPatronal As String

    <System.Xml.Serialization.XmlAttribute("numeroDeCuenta")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property numeroDeCuenta As String

    ''' <summary>
    ''' With no name given, the attribute takes the property name, "total".
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property total As Decimal

    ''' <summary>
    ''' Serialized as a wrapping "Conceptos" element holding one "Concepto" element per item.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItem(ElementName:="Concepto")> _
    Public Property Conceptos As List(Of ConceptoVales)
End Class

<Serializable()> _
Public Class ConceptoVales
    ''' <summary>
    ''' Kept in memory only and never written to the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ID As String

    <System.Xml.Serialization.XmlAttribute("identificador")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property identificador As String

    ''' <summary>
    ''' With no name given, the attribute is called "fecha". XmlSerializer writes a Date attribute
    ''' as a full xsd:dateTime with a time part, writes an unset value as 0001-01-01T00:00:00, and
    ''' never omits it.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property fecha As Date
        Get
            Return _fecha
        End Get
        Set(ByVal value As Date)
            _fecha = value
        End Set
    End Property
    ''' <summary>
    ''' Declared with Dim inside a class, so this is a private field; XmlSerializer skips it and
    ''' reads and writes the date only through fecha.
    ''' </summary>
    Dim _fecha As Date

    <System.Xml.Serialization.XmlAttribute("rfc")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property rfc As String

    <System.Xml.Serialization.XmlAttribute("curp")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property curp As String

    <System.Xml.Serialization.XmlAttribute("nombre")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property nombre As String

    <System.Xml.Serialization.XmlAttribute("numSeguridadSocial")> _
    <System.Runtime.Serialization.DataMember()> _
    Public Property numSeguridadSocial As String

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property importe As Decimal
End Class

<Serializable()> _
Public Class VehiculoUsado
    ''' <summary>
    ''' Without an array attribute, each item is written as its own repeated "InformacionAduanera"
    ''' element, with no wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(ElementName:="InformacionAduanera", Form:=System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property InformacionAduanera As List(Of VehiculoUsadoInformacionAduanera)

    ''' <summary>
    ''' Has no default, unlike ValesDeDespensa.version, so Version is left out until it is set.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Version")> _
    Public Property Version As String


    ''' <summary>
    ''' montoAdquisicion, montoEnajenacion and valor are Decimals with no Specified flag, so each is
    ''' always written, as 0 when never set.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("montoAdquisicion")> _
    Public Property montoAdquisicion As Decimal

    <System.Xml.Serialization.XmlAttribute("montoEnajenacion")> _
    Public Property montoEnajenacion As Decimal

    <System.Xml.Serialization.XmlAttribute("claveVehicular")> _
    Public Property claveVehicular As String

    <System.Xml.Serialization.XmlAttribute("marca")> _
    Public Property marca As String

    <System.Xml.Serialization.XmlAttribute("tipo")> _
    Public Property tipo As String

    <System.Xml.Serialization.XmlAttribute("modelo")> _
    Public Property modelo As String

    <System.Xml.Serialization.XmlAttribute("numeroMotor")> _
    Public Property numeroMotor As String

    <System.Xml.Serialization.XmlAttribute("numeroSerie")> _
    Public Property numeroSerie As String

    <System.Xml.Serialization.XmlAttribute("NIV")> _
    Public Property NIV As String

    <System.Xml.Serialization.XmlAttribute("valor")> _
    Public Property valor As Decimal

End Class

<Serializable()> _
Public Class VehiculoUsadoInformacionAduanera
    ''' <summary>
    ''' Kept in memory only and never written to the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ID As Integer

    <System.Xml.Serialization.XmlAttribute("numero")> _
    Public Property numero As String

    ''' <summary>
    ''' Held as text, so it is written exactly as given, with no date formatting.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property fecha As String

    <System.Xml.Serialization.XmlAttribute("aduana")> _
    Public Property aduana As String

End Class

''' <summary>
''' Not marked Serializable and has no XML attributes; it lives only in memory. AnalizarCarpeta adds
''' one per NoIdentificacion that two or more distinct products share, with Total the number of
''' them: three products under "A1" give NoIdentificacion "A1", Total 3.
''' </summary>
Public Class ProductosRepetidos
    Public NoIdentificacion As String
    Public Total As Decimal
End Class

Public Class ReporteXML

#Region "ReporteXML"
    'Para retornar el valor de la interfaz principal
    Public Property TotalArchivosEncontrados As Decimal = 0
    ''' <summary>
    ''' analizarFactura raises exactly one of these counters for each file it finishes, or adds the
    ''' file to lRutaComprobanteError on an exception. After a completed scan, the counters plus
    ''' that list's count therefore equal TotalArchivosEncontrados. A cancelled scan leaves the
    ''' total larger.
    ''' </summary>
    Public Property Exitosos As Decimal = 0
    Public Property OtroRFC As Decimal = 0
    Public Property RFCNoValidos As Decimal = 0
    Public Property NoTimbrados As Decimal = 0
    Public Property NoSonVersion33 As Decimal = 0
    Public Property NoSonXML As Decimal = 0
    ''' <summary>
    ''' Paths of the files counted as failures during the scan.
    ''' </summary>
    Public Property lRutaComprobanteError As New List(Of String)
#End Region

End Class
