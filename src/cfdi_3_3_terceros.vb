' Holds XML-serializable data classes for several CFDI complements: a third-party tree rooted at
' PorCuentadeTerceros11, the TimbreFiscalDigital11 stamp and TuristaPasajeroExtranjero. Properties
' are filled on the objects, and XmlSerializer writes scalar properties as attributes and nested
' objects or lists as child elements. XmlIgnore members such as ID stay on the in-memory objects
' only. Parte pairs valorUnitario and importe with Specified flags, so those two attributes are
' written only after a non-negative value is set. TimbreFiscalDigital11 serializes itself in
' GetXml, and GetOriginalString runs that output through an XSLT file, so GetOriginalString
' depends on GetXml succeeding.
Imports System.Collections.Generic
Imports System.Xml.Serialization
''' <summary>
''' Root of the third-party data: version, rfc and nombre become attributes, while the
''' fiscal-address, customs, Parte, property-account and tax objects become child elements named
''' after their properties. XmlSerializer omits any child that is left as Nothing.
''' </summary>
<Serializable> Public Class PorCuentadeTerceros11
    Dim _version As String
    <XmlAttribute> Public Property version() As String
        Get
            ' The getter writes "1.1" into the field on every read, so whatever the setter stored
            ' is never returned and serialization always emits version 1.1.
            _version = "1.1"
            Return _version
        End Get
        Set(value As String)
            _version = value
        End Set
    End Property
    Dim _rfc As String
    <XmlAttribute> Public Property rfc() As String
        Get
            Return _rfc
        End Get
        Set(value As String)
            _rfc = value
        End Set
    End Property
    Dim _nombre As String
    <XmlAttribute> Public Property nombre() As String
        Get
            Return _nombre
        End Get
        Set(value As String)
            _nombre = value
        End Set
    End Property

    Dim _InformacionFiscalTercero As InformacionFiscalTercero
    Public Property InformacionFiscalTercero As InformacionFiscalTercero
        Get
            Return _InformacionFiscalTercero
        End Get
        Set(value As InformacionFiscalTercero)
            _InformacionFiscalTercero = value
        End Set
    End Property
    Dim _InformacionAduanera As InformacionAduaneraTerceros
    ''' <summary>
    ''' A single customs record at this level, whereas each Parte carries a list of them.
    ''' </summary>
    Public Property InformacionAduanera As InformacionAduaneraTerceros
        Get
            Return _InformacionAduanera
        End Get
        Set(value As InformacionAduaneraTerceros)
            _InformacionAduanera = value
        End Set
    End Property

    Dim _Parte As List(Of PorCuentadeTercerosParte)
    ''' <summary>
    ''' XmlElement on a list makes each item a sibling Parte element directly under this node, with
    ''' no wrapper element; a Nothing or empty list writes no Parte element at all.
    ''' </summary>
    <XmlElement(ElementName:="Parte")> Public Property Parte As List(Of PorCuentadeTercerosParte)
        Get
            Return _Parte
        End Get
        Set(value As List(Of PorCuentadeTercerosParte))
            _Parte = value
        End Set
    End Property

    Dim _CuentaPredial As CuentaPredialTerceros
    Public Property CuentaPredial As CuentaPredialTerceros
        Get
            Return _CuentaPredial
        End Get
        Set(value As CuentaPredialTerceros)
            _CuentaPredial = value
        End Set
    End Property

    Dim _Impuestos As ImpuestosTerceros
    Public Property Impuestos As ImpuestosTerceros
        Get
            Return _Impuestos
        End Get
        Set(value As ImpuestosTerceros)
            _Impuestos = value
        End Set
    End Property
End Class
''' <summary>
''' One line item of the third party's goods: cantidad, unidad, noIdentificacion, descripcion,
''' valorUnitario and importe are attributes, and customs records are repeated child elements.
''' </summary>
<Serializable> Public Class PorCuentadeTercerosParte
    Private informacionAduaneraField As List(Of InformacionAduaneraTerceros)

    Private cantidadField As Decimal

    Private unidadField As String

    Private noIdentificacionField As String

    Private descripcionField As String

    Private valorUnitarioField As Decimal

    Private valorUnitarioFieldSpecified As Boolean

    Private importeField As Decimal

    Private importeFieldSpecified As Boolean

    Dim _ID As String
    ''' <summary>
    ''' Kept out of the XML, so it exists only on the in-memory object.
    ''' </summary>
    <XmlIgnore> Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property

    ''' <summary>
    ''' Serialized as repeated InformacionAduanera elements placed directly inside Parte rather than
    ''' inside a wrapper element.
    ''' </summary>
    <XmlElement("InformacionAduanera")>
    Public Property InformacionAduanera() As List(Of InformacionAduaneraTerceros)
        Get
            Return Me.informacionAduaneraField
        End Get
        Set(ByVal value As List(Of InformacionAduaneraTerceros))
            Me.informacionAduaneraField = value
        End Set
    End Property


    ''' <summary>
    ''' This amount has no Specified flag, so it is always written, and an unset cantidad serializes
    ''' as 0.
    ''' </summary>
    <XmlAttribute()>
    Public Property cantidad() As Decimal
        Get
            Return Me.cantidadField
        End Get
        Set(ByVal value As Decimal)
            Me.cantidadField = value
        End Set
    End Property


    <XmlAttribute()>
    Public Property unidad() As String
        Get
            Return Me.unidadField
        End Get
        Set(ByVal value As String)
            Me.unidadField = value
        End Set
    End Property


    <XmlAttribute()>
    Public Property noIdentificacion() As String
        Get
            Return Me.noIdentificacionField
        End Get
        Set(ByVal value As String)
            Me.noIdentificacionField = value
        End Set
    End Property


    <XmlAttribute()>
    Public Property descripcion() As String
        Get
            Return Me.descripcionField
        End Get
        Set(ByVal value As String)
            Me.descripcionField = value
        End Set
    End Property


    <XmlAttribute()>
    Public Property valorUnitario() As Decimal
        Get
            Return Me.valorUnitarioField
        End Get
        Set(ByVal value As Decimal)
            ' -1 means "not given": it clears the flag and keeps the stored value. Other
            ' negatives are ignored, so the previous value stays. Zero and positive values are
            ' stored.
            If (value = Utilities.DEFAULT_DECIMAL) Then
                Me.valorUnitarioSpecified = False
            ElseIf (value >= 0) Then
                Me.valorUnitarioField = value
                Me.valorUnitarioSpecified = True
            End If
        End Set
    End Property

    Dim _valorUnitarioSpecified As Boolean
    ''' <summary>
    ''' XmlSerializer looks for a public Boolean named after a member plus Specified and writes the
    ''' valorUnitario attribute only when it is True; XmlIgnore keeps the flag itself out of the
    ''' XML. Set it True only after storing a real value, because the serializer then writes
    ''' whatever valorUnitarioField holds.
    ''' </summary>
    <XmlIgnore> Public Property valorUnitarioSpecified() As Boolean
        Get
            Return _valorUnitarioSpecified
        End Get
        Set(value As Boolean)
            _valorUnitarioSpecified = value
        End Set
    End Property

    <XmlAttribute()>
    Public Property importe() As Decimal
        Get
            Return Me.importeField
        End Get
        Set(ByVal value As Decimal)
            ' Follows the same sentinel rule as valorUnitario. Example: importe = 250 stores 250
            ' and sets importeSpecified; a later importe = -3 changes nothing, so 250 is still
            ' written; importe = Utilities.DEFAULT_DECIMAL clears the flag, which drops the
            ' attribute, while importeField still holds 250.
            If (value = Utilities.DEFAULT_DECIMAL) Then
                Me.importeSpecified = False
            ElseIf (value >= 0) Then
                Me.importeField = value
                Me.importeSpecified = True
            End If
        End Set
    End Property

    Dim _importeSpecified As Boolean
    ''' <summary>
    ''' Decides whether the importe attribute is emitted, in the same way valorUnitarioSpecified
    ''' does for valorUnitario.
    ''' </summary>
    <XmlIgnore> Public Property importeSpecified() As Boolean
        Get
            Return _importeSpecified
        End Get
        Set(value As Boolean)
            _importeSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Starts with both optional amounts unspecified and their fields at Utilities.DEFAULT_DECIMAL.
    ''' The fields are assigned directly rather than through the setters, so a fresh Parte omits
    ''' valorUnitario and importe until a non-negative value is set.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.valorUnitarioSpecified = False
        Me.importeSpecified = False
        Me.valorUnitarioField = Utilities.DEFAULT_DECIMAL
        Me.importeField = Utilities.DEFAULT_DECIMAL
    End Sub

End Class

''' <summary>
''' The third party's fiscal address. Every part is an optional string attribute, and XmlSerializer
''' skips any part that is Nothing.
''' </summary>
<Serializable> Public Class InformacionFiscalTercero
    Dim _calle As String
    <XmlAttribute()> Public Property calle() As String
        Get
            Return _calle
        End Get
        Set(value As String)
            _calle = value
        End Set
    End Property
    Dim _noExterior As String
    <XmlAttribute()> Public Property noExterior() As String
        Get
            Return _noExterior
        End Get
        Set(value As String)
            _noExterior = value
        End Set
    End Property
    Dim _noInterior As String
    <XmlAttribute()> Public Property noInterior() As String
        Get
            Return _noInterior
        End Get
        Set(value As String)
            _noInterior = value
        End Set
    End Property
    Dim _colonia As String
    <XmlAttribute()> Public Property colonia() As String
        Get
            Return _colonia
        End Get
        Set(value As String)
            _colonia = value
        End Set
    End Property
    Dim _localidad As String
    <XmlAttribute()> Public Property localidad() As String
        Get
            Return _localidad
        End Get
        Set(value As String)
            _localidad = value
        End Set
    End Property
    Dim _referencia As String
    <XmlAttribute()> Public Property referencia() As String
        Get
            Return _referencia
        End Get
        Set(value As String)
            _referencia = value
        End Set
    End Property
    Dim _municipio As String
    <XmlAttribute()> Public Property municipio() As String
        Get
            Return _municipio
        End Get
        Set(value As String)
            _municipio = value
        End Set
    End Property
    Dim _estado As String
    <XmlAttribute()> Public Property estado() As String
        Get
            Return _estado
        End Get
        Set(value As String)
            _estado = value
        End Set
    End Property
    Dim _pais As String
    <XmlAttribute()> Public Property pais() As String
        Get
            Return _pais
        End Get
        Set(value As String)
            _pais = value
        End Set
    End Property
    Dim _codigoPostal As String
    <XmlAttribute()> Public Property codigoPostal() As String
        Get
            Return _codigoPostal
        End Get
        Set(value As String)
            _codigoPostal = value
        End Set
    End Property
End Class
<Serializable> Public Class InformacionAduaneraTerceros
    Dim _numero As String
    <XmlAttribute()> Public Property numero() As String
        Get
            Return _numero
        End Get
        Set(value As String)
            _numero = value
        End Set
    End Property

    Dim _fecha As Date
    ''' <summary>
    ''' The Date kept in memory. XML reads and writes go through fechaTexto, which carries the
    ''' attribute name fecha.
    ''' </summary>
    <XmlIgnore()>
    Public Property fecha() As Date
        Get
            Return _fecha
        End Get
        Set(ByVal value As Date)
            _fecha = value
        End Set
    End Property

    Dim _fechaTexto As String
    <XmlAttribute("fecha")>
    Public Property fechaTexto() As String
        Get
            ' Built from _fecha, not from _fechaTexto, so the written attribute is always only the
            ' date part as four-digit year, month and day. Any time of day or other formatting in
            ' the original text is dropped.
            Return String.Format("{0:yyyy-MM-dd}", _fecha)
        End Get
        Set(ByVal value As String)
            _fechaTexto = value
            ' TryParse writes straight into _fecha. For text it cannot parse, _fecha becomes
            ' Date.MinValue, while _fechaTexto still keeps the raw text.
            If Not Date.TryParse(value, _fecha) Then
            End If
        End Set
    End Property

    Dim _aduana As String
    <XmlAttribute()> Public Property aduana() As String
        Get
            Return _aduana
        End Get
        Set(value As String)
            _aduana = value
        End Set
    End Property
    Dim _ID As String
    <XmlIgnore> Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property
End Class

''' <summary>
''' Wraps a single numero attribute as the property-account child element.
''' </summary>
<Serializable> Public Class CuentaPredialTerceros
    Dim _numero As String
    <XmlAttribute()> Public Property numero() As String
        Get
            Return _numero
        End Get
        Set(value As String)
            _numero = value
        End Set
    End Property
End Class

''' <summary>
''' XmlArrayItem keeps a wrapper element named after each property, Retenciones or Traslados, with
''' Retencion or Traslado items inside it. A list left as Nothing omits its wrapper.
''' </summary>
<Serializable> Public Class ImpuestosTerceros
    Dim _Retenciones As List(Of RetencionTerceros)
    <XmlArrayItem(ElementName:="Retencion")> Public Property Retenciones() As List(Of RetencionTerceros)
        Get
            Return _Retenciones
        End Get
        Set(value As List(Of RetencionTerceros))
            _Retenciones = value
        End Set
    End Property
    Dim _Traslados As List(Of TrasladoTerceros)
    <XmlArrayItem(ElementName:="Traslado")> Public Property Traslados() As List(Of TrasladoTerceros)
        Get
            Return _Traslados
        End Get
        Set(value As List(Of TrasladoTerceros))
            _Traslados = value
        End Set
    End Property

End Class

''' <summary>
''' Holds one withholding. importe has no Specified flag, so it is always written, as 0 when unset,
''' and ID stays out of the XML.
''' </summary>
<Serializable> Public Class RetencionTerceros
    Dim _impuesto As String
    <XmlAttribute()> Public Property impuesto() As String
        Get
            Return _impuesto
        End Get
        Set(value As String)
            _impuesto = value
        End Set
    End Property
    Dim _importe As Decimal
    <XmlAttribute()> Public Property importe() As Decimal
        Get
            Return _importe
        End Get
        Set(value As Decimal)
            _importe = value
        End Set
    End Property
    Dim _ID As Integer
    <XmlIgnore> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property
End Class

''' <summary>
''' Holds one transferred tax. tasa and importe are Decimals without Specified flags, so both are
''' always written, as 0 when unset.
''' </summary>
<Serializable> Public Class TrasladoTerceros
    Dim _impuesto As String
    <XmlAttribute()> Public Property impuesto() As String
        Get
            Return _impuesto
        End Get
        Set(value As String)
            _impuesto = value
        End Set
    End Property
    Dim _tasa As Decimal
    <XmlAttribute()> Public Property tasa() As Decimal
        Get
            Return _tasa
        End Get
        Set(value As Decimal)
            _tasa = value
        End Set
    End Property
    Dim _importe As Decimal
    <XmlAttribute()> Public Property importe() As Decimal
        Get
            Return _importe
        End Get
        Set(value As Decimal)
            _importe = value
        End Set
    End Property
    Dim _ID As Integer
    <XmlIgnore> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property
End Class
''' <summary>
''' XmlRoot names the root element TimbreFiscalDigital in its namespace, so GetXml writes it as a
''' document root using the prefix registered there.
''' </summary>
<System.Serializable(), XmlRoot("TimbreFiscalDigital",
    [Namespace]:="http://www.sat.gob.mx/TimbreFiscalDigital")>
Public Class TimbreFiscalDigital11
    ''' <summary>
    ''' Preset from Utilities, so every new stamp serializes an xsi:schemaLocation attribute without
    ''' the caller setting one.
    ''' </summary>
    Dim _schemaLocation As String = Utilities.SCHEMALOCATION_TIMBREFISCALDIGITAL_11
    <XmlAttribute(AttributeName:="schemaLocation", [Namespace]:="http://www.w3.org/2001/XMLSchema-instance")> Public Property schemaLocation() As String
        Get
            Return _schemaLocation
        End Get
        Set(value As String)
            _schemaLocation = value
        End Set
    End Property
    Dim _Version As String
    <XmlAttribute()> Public Property Version() As String
        Get
            ' As in the third-party version property, the getter forces "1.1" on each read, so the
            ' setter never changes the written Version.
            _Version = "1.1"
            Return _Version
        End Get
        Set(value As String)
            _Version = value
        End Set
    End Property
    Dim _UUID As String
    <XmlAttribute("UUID")> Public Property UUID() As String
        Get
            Return _UUID
        End Get
        Set(value As String)
            _UUID = value
        End Set
    End Property
    Dim _FechaTimbrado As Date
    ''' <summary>
    ''' The value is stored as a Date and exposed as text. The getter formats it as year-month-day,
    ''' a literal T, then 24-hour hours, minutes and seconds, with no fraction or offset.
    ''' </summary>
    <XmlAttribute("FechaTimbrado")> Public Property FechaTimbrado() As String
        Get
            Return String.Format("{0:yyyy-MM-ddTHH:mm:ss}", _FechaTimbrado)
        End Get
        Set(value As String)
            ' Date.Parse throws on text it cannot read, so a malformed FechaTimbrado fails the
            ' assignment or the deserialization rather than storing a default.
            _FechaTimbrado = Date.Parse(value)
        End Set
    End Property

    Dim _SelloCFD As String
    <XmlAttribute()> Public Property SelloCFD() As String
        Get
            Return _SelloCFD
        End Get
        Set(value As String)
            _SelloCFD = value
        End Set
    End Property
    Dim _NoCertificadoSAT As String
    <XmlAttribute()> Public Property NoCertificadoSAT() As String
        Get
            Return _NoCertificadoSAT
        End Get
        Set(value As String)
            _NoCertificadoSAT = value
        End Set
    End Property
    Dim _SelloSAT As String
    <XmlAttribute()> Public Property SelloSAT() As String
        Get
            Return _SelloSAT
        End Get
        Set(value As String)
            _SelloSAT = value
        End Set
    End Property
    Dim _RfcProvCertif As String
    <XmlAttribute()> Public Property RfcProvCertif() As String
        Get
            Return _RfcProvCertif
        End Get
        Set(value As String)
            _RfcProvCertif = value
        End Set
    End Property
    Dim _Leyenda As String
    <XmlAttribute()> Public Property Leyenda() As String
        Get
            Return _Leyenda
        End Get
        Set(value As String)
            _Leyenda = value
        End Set
    End Property

    ''' <summary>
    ''' Serializes this stamp to an indented string. On any failure it shows the message in a
    ''' message box and returns an empty string, which callers must treat as meaning that no XML was
    ''' produced.
    ''' </summary>
    Public Function GetXml() As String
        Try
            ' Registering tfd and xsi makes the serializer write those prefixes instead of
            ' generated ones, and the schemaLocation attribute is bound to the xsi entry.
            Dim ns As New XmlSerializerNamespaces()
            With ns
                .Add("tfd", Utilities.NAMESPACE_TIMBREFISCALDIGITAL_11)
                .Add("xsi", Utilities.NAMESPACE_SCHEMA_INSTANCE)
            End With

            Dim settings As New System.Xml.XmlWriterSettings()

            ' Uses tab indentation and CRLF line ends. NewLineHandling.Replace also rewrites line
            ' breaks inside text content to CRLF.
            With settings
                .Indent = True
                .IndentChars = vbTab
                .NewLineChars = vbCrLf
                .NewLineHandling = System.Xml.NewLineHandling.Replace
            End With

            Dim xml As String = ""
            ' The StreamWriter encodes as UTF-8, and the XmlWriter built on it declares that
            ' encoding. The same stream is then read back as UTF-8 to produce the returned string.
            Using ms As New System.IO.MemoryStream(), sw As New IO.StreamWriter(ms, System.Text.Encoding.UTF8), writer As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(sw, settings)

                Dim xmlserializer As XmlSerializer = New XmlSerializer(GetType(TimbreFiscalDigital11))
                xmlserializer.Serialize(writer, Me, ns)
                ' Rewinds the stream to its start so the reader sees everything written instead of
                ' the empty tail.
                ms.Position = 0

                Using sr As New System.IO.StreamReader(ms, System.Text.Encoding.UTF8)
                    xml = sr.ReadToEnd()
                End Using
            End Using

            Return xml

        Catch ex As Exception
            MsgBox(ex.Message)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Produces the stamp's original string by running GetXml's output through the XSLT file at
    ''' Utilities.XsltPath joined with Utilities.XSLT_TFD11. No separator is added between the two,
    ''' so the path must already contain one. Every failure returns an empty string with no message,
    ''' including the missing-file exception below and an empty GetXml result that cannot be parsed.
    ''' </summary>
    Public Function GetOriginalString() As String
        Try
            Dim cfdi As String = GetXml()
            Dim cadenaoriginalTFD As String = ""
            Dim xslt As New System.Xml.Xsl.XslCompiledTransform()
            Dim xslt_path As String = Utilities.XsltPath & Utilities.XSLT_TFD11
            If (Not IO.File.Exists(xslt_path)) Then
                Throw New Exception("Archivo " & xslt_path & " no encontrado")
            End If
            xslt.Load(xslt_path)
            Using ms As New IO.MemoryStream
                ' The XPathDocument parses the XML string, Nothing passes no stylesheet arguments,
                ' and the output goes to the memory stream, which is then rewound and decoded as
                ' UTF-8.
                xslt.Transform(New Xml.XPath.XPathDocument(New IO.StringReader(cfdi)), Nothing, ms)
                ms.Position = 0
                Using sr As New IO.StreamReader(ms, System.Text.Encoding.UTF8)
                    cadenaoriginalTFD = sr.ReadToEnd
                End Using
            End Using

            Return cadenaoriginalTFD
        Catch ex As Exception
            Return ""
        End Try
    End Function


End Class
''' <summary>
''' version starts at "1.0" but, unlike the version properties of the two classes above, can be
''' changed through its setter.
''' </summary>
<Serializable>
Public Class TuristaPasajeroExtranjero

    Dim _version As String = "1.0"
<System.Runtime.Serialization.DataMember()>
<Xml.Serialization.XmlAttributeAttribute("version")>
    Public Property version() As String
        Get
            Return _version
        End Get
        Set(value As String)
            _version = value
        End Set
    End Property

    Dim _fechadeTransito As String
    <Xml.Serialization.XmlAttributeAttribute()>
    Public Property fechadeTransito() As String
        Get
            Return _fechadeTransito
        End Get
        Set(value As String)
            ' Stores normalized text: the value is converted with CDate2 and reformatted by
            ' Utilities.Date2Str in the ISO8601Sortable_s format. The getter therefore returns
            ' that form rather than the input, and the conversion also runs when XmlSerializer
            ' reads the attribute.
            _fechadeTransito = Utilities.Date2Str(CDate2(value), Utilities.DateFrmt.ISO8601Sortable_s)
        End Set
    End Property
    Dim _tipoTransito As String

    <System.Runtime.Serialization.DataMember()>
    <Xml.Serialization.XmlAttributeAttribute("tipoTransito")>
    Public Property tipoTransito() As String
        Get
            Return _tipoTransito
        End Get
        Set(value As String)
            _tipoTransito = value
        End Set
    End Property

    Dim _DatoTransito As DatoTransito
    ''' <summary>
    ''' Written as a qualified datosTransito child element whose content is defined by the
    ''' DatoTransito class.
    ''' </summary>
    <Xml.Serialization.XmlElementAttribute(ElementName:="datosTransito", Form:=System.Xml.Schema.XmlSchemaForm.Qualified)>
    Public Property DatoTransito() As DatoTransito
        Get
            Return Me._DatoTransito
        End Get
        Set(value As DatoTransito)
            Me._DatoTransito = value
        End Set
    End Property
End Class
