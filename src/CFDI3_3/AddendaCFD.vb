' Describes the extra data carried beside a CFDI 3.3 document as an addenda, and converts it to
' and from XML with XmlSerializer. AddendaCFD is the root object. Its scalar settings become
' attributes of an AddendaCFD element. Its addresses, name lists, labels, signatures, promissory
' note and per-line details become nested child elements built from the small serializable classes
' below it. ObtenerXML writes the whole object graph to an indented string, and
' CargarAddendaDesdeXML builds a new instance from bytes of that same shape, so text from one,
' encoded back to bytes, can be read by the other.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization
Namespace CFDI3_3
    ''' <summary>
    ''' XmlRoot fixes the root element name, so serialized output and accepted input both use an
    ''' AddendaCFD root whatever the class is later renamed to.
    ''' </summary>
    <Serializable(), XmlRoot("AddendaCFD")>
    Public Class AddendaCFD
        ''' <summary>
        ''' Backing fields for the properties below; every setter stores its value unchanged except
        ''' IdiomaPDF's, so nothing here checks ranges or consistency between fields.
        ''' </summary>
        Private _TipoDeCFDI As String
        Private _TituloPersonalizado As String
        Private _ClaveDeCFDI As String
        Private _TelefonoEmisor As String
        Private _TelefonoEmisorSucursal As String
        Private _TelefonoReceptor As String
        Private _AjusteManual As Boolean
        Private _SubtotalAntesDeDescuento As Decimal
        Private _PorcentajeDeDescuento As Decimal
        Private _SubtotalDespuesDescuento As Decimal
        Private _PagoEnParcialidades As String
        Private _FechaTipoDeCambio As String
        Private _Combustible As Boolean
        Private _NombresRetencionesLocales As List(Of NombreImpuesto)
        Private _NombresTrasladosLocales As List(Of NombreImpuesto)
        Private _EtiquetasPersonalizadas As List(Of EtiquetaPersonalizada)
        Private _Firmas As List(Of FirmaOnLine)
        Private _Pagare As Pagare
        Private _DetallesConceptos As List(Of DetallesConcepto)
        Private _FormaGeneracion As String
        Private _IdiomaPDF As String
        Private _EtiquetaSubtotal As String
        Private _EtiquetaDescuento As String
        Private _EtiquetaTotal As String
        ''' <summary>
        ''' These auto-properties start as Nothing, and XmlSerializer writes no element for a null
        ''' reference, so an address that was never set leaves no trace in the output.
        ''' </summary>
        Public Property DomicilioEmisor() As DomicilioCliente = Nothing

        Public Property DomicilioSucursal() As DomicilioCliente = Nothing

        Public Property DomicilioReceptor() As DomicilioCliente = Nothing

        ''' <summary>
        ''' DataMember only matters to DataContractSerializer; XmlSerializer uses XmlAttribute,
        ''' writing this value as an attribute named TipoDeCfdi, whose casing differs from
        ''' ClaveDeCFDI below, and omitting the attribute when the string is Nothing.
        ''' </summary>
        <Runtime.Serialization.DataMember(), XmlAttribute("TipoDeCfdi")>
        Public Property TipoDeCfdi As String
            Get
                Return _TipoDeCFDI
            End Get
            Set(value As String)
                _TipoDeCFDI = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("TituloPersonalizado")>
        Public Property TituloPersonalizado As String
            Get
                Return _TituloPersonalizado
            End Get
            Set(value As String)
                _TituloPersonalizado = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("ClaveDeCFDI")>
        Public Property ClaveDeCFDI As String
            Get
                Return _ClaveDeCFDI
            End Get
            Set(value As String)
                _ClaveDeCFDI = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("TelefonoEmisor")>
        Public Property TelefonoEmisor As String
            Get
                Return _TelefonoEmisor
            End Get
            Set(value As String)
                _TelefonoEmisor = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("TelefonoEmisorSucursal")>
        Public Property TelefonoEmisorSucursal As String
            Get
                Return _TelefonoEmisorSucursal
            End Get
            Set(value As String)
                _TelefonoEmisorSucursal = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("TelefonoReceptor")>
        Public Property TelefonoReceptor As String
            Get
                Return _TelefonoReceptor
            End Get
            Set(value As String)
                _TelefonoReceptor = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean attributes are always written, as "true" or "false", because a value type can
        ''' never be Nothing.
        ''' </summary>
        <Runtime.Serialization.DataMember(), XmlAttribute("AjusteManual")>
        Public Property AjusteManual As Boolean
            Get
                Return _AjusteManual
            End Get
            Set(value As Boolean)
                _AjusteManual = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal attributes are written culture-invariant with a period separator and keep their
        ''' scale, so 1234.50 is written as "1234.50". No code here derives one subtotal from
        ''' another; callers must keep them consistent.
        ''' </summary>
        <Runtime.Serialization.DataMember(), XmlAttribute("SubtotalAntesDeDescuento")>
        Public Property SubtotalAntesDeDescuento As Decimal
            Get
                Return _SubtotalAntesDeDescuento
            End Get
            Set(value As Decimal)
                _SubtotalAntesDeDescuento = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("PorcentajeDeDescuento")>
        Public Property PorcentajeDeDescuento As Decimal
            Get
                Return _PorcentajeDeDescuento
            End Get
            Set(value As Decimal)
                _PorcentajeDeDescuento = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("SubtotalDespuesDescuento")>
        Public Property SubtotalDespuesDescuento As Decimal
            Get
                Return _SubtotalDespuesDescuento
            End Get
            Set(value As Decimal)
                _SubtotalDespuesDescuento = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("PagoEnParcialidades")>
        Public Property PagoEnParcialidades As String
            Get
                Return _PagoEnParcialidades
            End Get
            Set(value As String)
                _PagoEnParcialidades = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("FechaTipoDeCambio")>
        Public Property FechaTipoDeCambio As String
            Get
                Return _FechaTipoDeCambio
            End Get
            Set(value As String)
                _FechaTipoDeCambio = value
            End Set
        End Property

        <Runtime.Serialization.DataMember(), XmlAttribute("Combustible")>
        Public Property Combustible As Boolean
            Get
                Return _Combustible
            End Get
            Set(value As Boolean)
                _Combustible = value
            End Set
        End Property

        ''' <summary>
        ''' Without XmlAttribute, this list becomes a child element named after the property
        ''' (NombreRetencionesLocales, not the field's plural spelling), wrapping one NombreImpuesto
        ''' element per item; renaming the property changes the XML and breaks reading older
        ''' documents.
        ''' </summary>
        Public Property NombreRetencionesLocales As List(Of NombreImpuesto)
            Get
                Return _NombresRetencionesLocales
            End Get
            Set(value As List(Of NombreImpuesto))
                _NombresRetencionesLocales = value
            End Set
        End Property
        Public Property NombresTrasladosLocales As List(Of NombreImpuesto)
            Get
                Return _NombresTrasladosLocales
            End Get
            Set(value As List(Of NombreImpuesto))
                _NombresTrasladosLocales = value
            End Set
        End Property

        Public Property EtiquetasPersonalizadas As List(Of EtiquetaPersonalizada)
            Get
                Return _EtiquetasPersonalizadas
            End Get
            Set(value As List(Of EtiquetaPersonalizada))
                _EtiquetasPersonalizadas = value
            End Set
        End Property

        ''' <summary>
        ''' The list holds FirmaOnLine items, which carry only Nombre and Puesto, not the four-field
        ''' Firma class.
        ''' </summary>
        Public Property Firmas As List(Of FirmaOnLine)
            Get
                Return _Firmas
            End Get
            Set(value As List(Of FirmaOnLine))
                _Firmas = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as a nested Pagare element with TazaInteres and FechaPago children; left as
        ''' Nothing, no element is written.
        ''' </summary>
        Public Property Pagare As Pagare
            Get
                Return _Pagare
            End Get
            Set(value As Pagare)
                _Pagare = value
            End Set
        End Property

        Public Property DetallesConceptos As List(Of DetallesConcepto)
            Get
                Return _DetallesConceptos
            End Get
            Set(value As List(Of DetallesConcepto))
                _DetallesConceptos = value
            End Set
        End Property

        ''' <summary>
        ''' A Property with no access modifier is Public in a VB class, so this and the Etiqueta
        ''' properties are serialized as child elements just like the others.
        ''' </summary>
        Property FormaGeneracion As String
            Get
                Return _FormaGeneracion
            End Get
            Set(value As String)
                _FormaGeneracion = value
            End Set
        End Property

        Public Property IdiomaPDF As String
            Get
                Return _IdiomaPDF
            End Get
            Set(value As String)
                ' Nothing or an empty string is stored as "0", so setting "" reads back "0" while
                ' "1" stays "1"; a new instance still returns Nothing until the setter runs, and
                ' deserialization runs it only when the element is present.
                If String.IsNullOrEmpty(value) Then
                    _IdiomaPDF = "0"
                Else
                    _IdiomaPDF = value
                End If
            End Set
        End Property

        Property EtiquetaSubtotal As String
            Get
                Return _EtiquetaSubtotal
            End Get
            Set(value As String)
                _EtiquetaSubtotal = value
            End Set
        End Property

        Property EtiquetaDescuento As String
            Get
                Return _EtiquetaDescuento
            End Get
            Set(value As String)
                _EtiquetaDescuento = value
            End Set
        End Property

        Property EtiquetaTotal As String
            Get
                Return _EtiquetaTotal
            End Get
            Set(value As String)
                _EtiquetaTotal = value
            End Set
        End Property

        Public Property PlantillaPersonalizada As String

        ''' <summary>
        ''' Builds a new serializer each call and writes the current instance, including every
        ''' nested object, into an in-memory stream that is then read back as text.
        ''' </summary>
        Public Function ObtenerXML() As String
            Dim Serializador As New XmlSerializer(GetType(AddendaCFD))
            Dim ConfiguracionXML As New XmlWriterSettings
            ConfiguracionXML.Indent = True
            ConfiguracionXML.IndentChars = vbTab
            ConfiguracionXML.NewLineChars = vbCrLf
            ' In attribute values, line breaks are written as character references, so they
            ' survive being parsed again.
            ConfiguracionXML.NewLineHandling = NewLineHandling.Replace 'This means to replace existing new line chars
            Dim MemStream As New MemoryStream
            ' Encoding.UTF8 writes a byte-order mark; the StreamReader below uses the same
            ' encoding and detects and drops it, so the returned string does not start with that
            ' mark.
            Dim StreamWriter As New StreamWriter(MemStream, Encoding.UTF8)
            Dim escritorXML As XmlWriter
            escritorXML = XmlWriter.Create(StreamWriter, ConfiguracionXML)
            Serializador.Serialize(escritorXML, Me)
            ' Serializing leaves the stream position after the written bytes; without rewinding,
            ' ReadToEnd would return an empty string.
            MemStream.Position = 0
            Dim reader As New StreamReader(MemStream, Encoding.UTF8)
            Return reader.ReadToEnd
        End Function

        ''' <summary>
        ''' The bytes must hold XML with an AddendaCFD root matching the XmlRoot above. Malformed or
        ''' mismatched XML makes Deserialize throw InvalidOperationException, and Nothing makes the
        ''' MemoryStream constructor throw, so callers must handle both. The returned object is the
        ''' deserialized one; the instance created first is discarded.
        ''' </summary>
        Public Shared Function CargarAddendaDesdeXML(AddendaBytes As Byte()) As AddendaCFD
            Dim AddendaCFD As New AddendaCFD
            Dim MemAddenda As New MemoryStream(AddendaBytes)
            MemAddenda.Position = 0
            Dim serializadorXML As New XmlSerializer(GetType(AddendaCFD))
            AddendaCFD = DirectCast(serializadorXML.Deserialize(MemAddenda), AddendaCFD)
            Return AddendaCFD
        End Function
    End Class
    ''' <summary>
    ''' XmlSerializer needs the parameterless constructor to rebuild items; each item's text is
    ''' serialized as a child element named dn.
    ''' </summary>
    <Serializable()>
    Public Class NombreImpuesto
        Private _NombreImpuesto As String
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Sets the value through the dn property, so a name passed here lands in the same field
        ''' the serializer reads.
        ''' </summary>
        Public Sub New(ByVal nombre As String)
            Me.dn = nombre
        End Sub
        Public Property dn() As String
            Get
                Return _NombreImpuesto
            End Get
            Set(ByVal Value As String)
                _NombreImpuesto = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' A custom label as a name/value pair, both plain strings, written as Nombre and Valor child
    ''' elements.
    ''' </summary>
    <Serializable()>
    Public Class EtiquetaPersonalizada
        Private _Nombre As String
        Private _Valor As String
        Public Sub New()
        End Sub
        ''' <summary>
        ''' The Object arguments are converted to String on assignment, so ("Folio", 15) stores
        ''' Valor as "15", and a value with no string conversion throws InvalidCastException here.
        ''' </summary>
        Public Sub New(ByVal nombre As Object, valor As Object)
            Me.Nombre = nombre
            Me.Valor = valor
        End Sub
        Public Property Nombre() As String
            Get
                Return _Nombre
            End Get
            Set(ByVal Value As String)
                _Nombre = Value
            End Set
        End Property
        Public Property Valor() As String
            Get
                Return _Valor
            End Get
            Set(ByVal Value As String)
                _Valor = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Four independent string fields; each is written as a child element only when it is not
    ''' Nothing.
    ''' </summary>
    <Serializable()>
    Public Class Firma
        Private _Titulo As String
        Private _Nombre As String
        Private _Puesto As String
        Private _Area As String
        Public Sub New()
        End Sub
        Public Property Titulo() As String
            Get
                Return _Titulo
            End Get
            Set(ByVal Value As String)
                _Titulo = Value
            End Set
        End Property

        Public Property Nombre() As String
            Get
                Return _Nombre
            End Get
            Set(ByVal value As String)
                _Nombre = value
            End Set
        End Property

        Public Property Puesto As String
            Get
                Return _Puesto
            End Get
            Set(value As String)
                _Puesto = value
            End Set
        End Property

        Public Property Area As String
            Get
                Return _Area
            End Get
            Set(value As String)
                _Area = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The form of signature the addenda actually stores in its Firmas list.
    ''' </summary>
    <Serializable()>
    Public Class FirmaOnLine
        Private _Nombre As String
        Private _Puesto As String

        Public Property Nombre As String
            Get
                Return _Nombre
            End Get
            Set(value As String)
                _Nombre = value
            End Set
        End Property

        Public Property Puesto As String
            Get
                Return _Puesto
            End Get
            Set(value As String)
                _Puesto = value
            End Set
        End Property

        Public Function Validar(ByRef mensajeError As String) As String
            Dim resultado As Boolean = False
            Return resultado
        End Function

    End Class

    ''' <summary>
    ''' FechaPago is a DateTime and so is always written, in xs:dateTime form; when it is never set
    ''' it serializes as DateTime.MinValue rather than being left out.
    ''' </summary>
    <Serializable()>
    Public Class Pagare
        Private _TazaInteres As Decimal
        Private _FechaPago As DateTime

        Public Property TazaInteres As Decimal
            Get
                Return _TazaInteres
            End Get
            Set(value As Decimal)
                _TazaInteres = value
            End Set
        End Property
        Public Property FechaPago As DateTime
            Get
                Return _FechaPago
            End Get
            Set(value As DateTime)
                _FechaPago = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Per-line detail: a calculation type plus lists of local withholdings and local transfers,
    ''' each entry a subclass that adds a Nombre.
    ''' </summary>
    <Serializable()>
    Public Class DetallesConcepto
        ''' <summary>
        ''' The field's spelling differs from the TipoCalculo property, but only the property name
        ''' appears in the XML.
        ''' </summary>
        Private _TipoCaluculo As TipoCalculoPartida
        Private _RetencionesLocales As List(Of DetalleRetencionLocal)
        Private _TrasladosLocales As List(Of DetalleTrasladoLocal)

        Public Property TipoCalculo As TipoCalculoPartida
            Get
                Return _TipoCaluculo
            End Get
            Set(value As TipoCalculoPartida)
                _TipoCaluculo = value
            End Set
        End Property

        Public Property RetencionesLocales As List(Of DetalleRetencionLocal)
            Get
                Return _RetencionesLocales
            End Get
            Set(value As List(Of DetalleRetencionLocal))
                _RetencionesLocales = value
            End Set
        End Property

        Public Property TrasladosLocales As List(Of DetalleTrasladoLocal)
            Get
                Return _TrasladosLocales
            End Get
            Set(value As List(Of DetalleTrasladoLocal))
                _TrasladosLocales = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds Nombre to the members inherited from TrasladoLocal; XmlSerializer writes the inherited
    ''' public members together with Nombre in each list item.
    ''' </summary>
    <Serializable()>
    Public Class DetalleTrasladoLocal
        Inherits TrasladoLocal
        Private _Nombre As String
        Public Property Nombre As String
            Get
                Return _Nombre
            End Get
            Set(value As String)
                _Nombre = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Mirrors DetalleTrasladoLocal for withholdings, adding Nombre on top of RetencionLocal's
    ''' public members.
    ''' </summary>
    <Serializable()>
    Public Class DetalleRetencionLocal
        Inherits RetencionLocal
        Private _Nombre As String
        Public Property Nombre As String
            Get
                Return _Nombre
            End Get
            Set(value As String)
                _Nombre = value
            End Set
        End Property
    End Class
End Namespace
