' Defines plain data classes that XmlSerializer turns into XML documents for four kinds of
' records: notarial property operations, art and antique acquisitions, payment in kind, and
' payments. Properties marked XmlAttribute become attributes, and properties holding another class
' become nested child elements. Lists become runs of repeated sibling elements, and properties
' marked XmlIgnore stay in memory only. Optional decimal attributes pair a value with a Specified
' flag that the setter keeps in step, and XmlSerializer checks that flag before writing the
' attribute. Date properties are exposed to XML as yyyy-MM-dd text instead of as Date values.
#Region "NotariosPublicos"

<Serializable()> _
Public Class NotariosPublicos
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor; the other classes here get the
    ''' implicit one because they declare no constructor.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' These five properties have no XML attribute, so each is written as a child element named
    ''' after the property, and a property left as Nothing produces no element.
    ''' </summary>
    Public Property DescInmuebles() As DescInmuebles
    Public Property DatosOperacion() As DatosOperacion

    Public Property DatosNotario() As DatosNotario
    Public Property DatosEnajenante() As DatosEnajenante
    Public Property DatosAdquiriente() As DatosAdquiriente
    ''' <summary>
    ''' The XML Version attribute defaults to "1.0" on every new instance. DataMember only matters
    ''' to DataContractSerializer, while the XmlAttribute sets the name XmlSerializer uses.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Version"), Runtime.Serialization.DataMember()> _
    Public Property Version As String = "1.0"
End Class
<Serializable()> _
Public Class DescInmuebles
    ''' <summary>
    ''' With XmlElement and no XmlArray, each list item becomes its own DescInmueble element
    ''' directly inside DescInmuebles, with no extra wrapper. Qualified places those elements in the
    ''' document's namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(ElementName:="DescInmueble", Form:= _
        System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property DescripcionDeInmuebles As List(Of DescInmueble)


End Class

<Serializable()> _
Public Class DescInmueble
    ''' <summary>
    ''' Kept in memory only: XmlIgnore keeps it out of the output, and it is never read back.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ID As Integer
    <System.Xml.Serialization.XmlAttribute("TipoInmueble")> _
    Public Property TipoInmueble As String
    <System.Xml.Serialization.XmlAttribute("Calle")> _
    Public Property Calle As String
    <System.Xml.Serialization.XmlAttribute("NoExterior")> _
    Public Property NoExterior As String
    <System.Xml.Serialization.XmlAttribute("NoInterior")> _
    Public Property NoInterior As String
    <System.Xml.Serialization.XmlAttribute("Colonia")> _
    Public Property Colonia As String
    <System.Xml.Serialization.XmlAttribute("Localidad")> _
    Public Property Localidad As String
    <System.Xml.Serialization.XmlAttribute("Referencia")> _
    Public Property Referencia As String
    <System.Xml.Serialization.XmlAttribute("Municipio")> _
    Public Property Municipio As String
    <System.Xml.Serialization.XmlAttribute("Estado")> _
    Public Property Estado As String
    <System.Xml.Serialization.XmlAttribute("Pais")> _
    Public Property Pais As String
    <System.Xml.Serialization.XmlAttribute("CodigoPostal")> _
    Public Property CodigoPostal As String

End Class
<Serializable()> _
Public Class DatosOperacion
    ''' <summary>
    ''' Integer and Decimal attributes in this class have no Specified flag, so they are always
    ''' written, 0 included.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("NumInstrumentoNotarial")> _
    Public Property NumInstrumentoNotarial As Integer

    ''' <summary>
    ''' The date is not written directly; it travels through FechaInstNotarialTexto below.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property FechaInstNotarial As Date

    Private _FechaInstNotarialTexto As String

    ''' <summary>
    ''' The getter always formats FechaInstNotarial as yyyy-MM-dd, so any time part is dropped in
    ''' the XML. The setter parses the text into FechaInstNotarial and also copies the raw text into
    ''' the private field, which the getter never reads.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("FechaInstNotarial")> _
    Public Property FechaInstNotarialTexto As String
        Get
            Return String.Format("{0:yyyy-MM-dd}", FechaInstNotarial)
        End Get
        Set(value As String)
            ' Date.Parse follows the current culture and throws when the text cannot be read as a
            ' date, so a bad attribute value stops deserialization.
            FechaInstNotarial = Date.Parse(value)
            _FechaInstNotarialTexto = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttribute("MontoOperacion")> _
    Public Property MontoOperacion As Decimal
    <System.Xml.Serialization.XmlAttribute("Subtotal")> _
    Public Property Subtotal As Decimal
    <System.Xml.Serialization.XmlAttribute("IVA")> _
    Public Property IVA As Decimal
End Class
<Serializable()> _
Public Class DatosNotario
    <System.Xml.Serialization.XmlAttribute("CURP")> _
    Public Property CURP As String
    <System.Xml.Serialization.XmlAttribute("NumNotaria")> _
    Public Property NumNotaria As Integer
    <System.Xml.Serialization.XmlAttribute("EntidadFederativa")> _
    Public Property EntidadFederativa As String
    <System.Xml.Serialization.XmlAttribute("Adscripcion")> _
    Public Property Adscripcion As String


End Class
<Serializable()> _
Public Class DatosEnajenante
    ''' <summary>
    ''' The copropiedad marker is an attribute, while the single-person and list forms below are
    ''' separate child elements. Either, both or neither can be set here; any that is Nothing is
    ''' left out of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("CoproSocConyugalE")> _
    Public Property CoproSocConyugalE As String
    Public Property DatosUnEnajenante As DatosUnEnajenante
    Public Property DatosEnajenantesCopSC As DatosEnajenantesCopSC

End Class
<Serializable()> _
Public Class DatosEnajenantesCopSC
    ''' <summary>
    ''' Each entry becomes a repeated DatosEnajenanteCopSC element directly under
    ''' DatosEnajenantesCopSC.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(ElementName:="DatosEnajenanteCopSC", Form:= _
        System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property ListaEnajenantes As List(Of DatosEnajenanteCopSC)

End Class

<Serializable()> _
Public Class DatosEnajenanteCopSC
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ID As Integer

    <System.Xml.Serialization.XmlAttribute("Nombre")> _
    Public Property Nombre As String
    <System.Xml.Serialization.XmlAttribute("ApellidoPaterno")> _
    Public Property ApellidoPaterno As String
    <System.Xml.Serialization.XmlAttribute("ApellidoMaterno")> _
    Public Property ApellidoMaterno As String
    <System.Xml.Serialization.XmlAttribute("RFC")> _
    Public Property RFC As String
    <System.Xml.Serialization.XmlAttribute("CURP")> _
    Public Property CURP As String
    ''' <summary>
    ''' Decimal is a value type, so Porcentaje is always written, as 0 when unset. Nothing in this
    ''' class checks that the percentages of a list add up to any total.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Porcentaje")> _
    Public Property Porcentaje As Decimal

End Class
<Serializable()> _
Public Class DatosUnEnajenante
    <System.Xml.Serialization.XmlAttribute("Nombre")> _
    Public Property Nombre As String
    <System.Xml.Serialization.XmlAttribute("ApellidoPaterno")> _
    Public Property ApellidoPaterno As String
    <System.Xml.Serialization.XmlAttribute("ApellidoMaterno")> _
    Public Property ApellidoMaterno As String
    <System.Xml.Serialization.XmlAttribute("RFC")> _
    Public Property RFC As String
    <System.Xml.Serialization.XmlAttribute("CURP")> _
    Public Property CURP As String
End Class
<Serializable()> _
Public Class DatosAdquiriente
    ''' <summary>
    ''' These mirror DatosEnajenante: two optional child elements, then the marker attribute.
    ''' Declaration order sets element order in the output, and attributes are written on the start
    ''' tag whatever their position.
    ''' </summary>
    Public Property DatosUnAdquiriente As DatosUnAdquiriente
    Public Property DatosAdquirientesCopSC As DatosAdquirientesCopSC
    <System.Xml.Serialization.XmlAttribute("CoproSocConyugalE")> _
    Public Property CoproSocConyugalE As String



End Class

<Serializable()> _
Public Class DatosAdquirientesCopSC
    <System.Xml.Serialization.XmlElement(ElementName:="DatosAdquirienteCopSC", Form:= _
        System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property DatosAdquirienteCopSC As List(Of DatosAdquirienteCopSC)


End Class

<Serializable()> _
Public Class DatosAdquirienteCopSC
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ID As Integer

    <System.Xml.Serialization.XmlAttribute("Nombre")> _
    Public Property Nombre As String
    <System.Xml.Serialization.XmlAttribute("ApellidoPaterno")> _
    Public Property ApellidoPaterno As String
    <System.Xml.Serialization.XmlAttribute("ApellidoMaterno")> _
    Public Property ApellidoMaterno As String
    <System.Xml.Serialization.XmlAttribute("RFC")> _
    Public Property RFC As String
    <System.Xml.Serialization.XmlAttribute("CURP")> _
    Public Property CURP As String
    <System.Xml.Serialization.XmlAttribute("Porcentaje")> _
    Public Property Porcentaje As Decimal

End Class
<Serializable()> _
Public Class DatosUnAdquiriente
    <System.Xml.Serialization.XmlAttribute("Nombre")> _
    Public Property Nombre As String
    <System.Xml.Serialization.XmlAttribute("ApellidoPaterno")> _
    Public Property ApellidoPaterno As String
    <System.Xml.Serialization.XmlAttribute("ApellidoMaterno")> _
    Public Property ApellidoMaterno As String
    <System.Xml.Serialization.XmlAttribute("RFC")> _
    Public Property RFC As String
    <System.Xml.Serialization.XmlAttribute("CURP")> _
    Public Property CURP As String
End Class
#End Region

#Region "ObrasArteAntiguedades"
<Serializable()> _
Public Class ObrasArteAntiguedades
    ''' <summary>
    ''' Unlike the other root classes, Version has no default here. A Nothing string attribute is
    ''' omitted, so the caller must set it.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Version"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property Version As String

    <System.Xml.Serialization.XmlAttribute("TipoBien"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property TipoBien() As String

    <System.Xml.Serialization.XmlAttribute("OtrosTipoBien"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property OtrosTipoBien() As String

    ''' <summary>
    ''' The XML name comes from the attribute, so the property name can be changed without changing
    ''' the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("TituloAdquirido"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property TitutloAdquirido As String

    <System.Xml.Serialization.XmlAttribute("OtrosTituloAdquirido"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property OtrosTituloAdquirido As String

    ''' <summary>
    ''' Both backing fields start at Utilities.DEFAULT_DECIMAL, and the Specified flags start False,
    ''' so Subtotal and IVA are left out of the XML until a setter receives some other value.
    ''' </summary>
    Private _IVA As Decimal = Utilities.DEFAULT_DECIMAL
    Private _Subtotal As Decimal = Utilities.DEFAULT_DECIMAL

    <System.Xml.Serialization.XmlAttribute("Subtotal")> _
    Public Property Subtotal As Decimal
        Get
            Return _Subtotal
        End Get
        Set(ByVal value As Decimal)
            _Subtotal = value
            ' The value is always stored, but setting it back to Utilities.DEFAULT_DECIMAL clears
            ' SubtotalSpecified, and XmlSerializer then omits the attribute.
            If value = Utilities.DEFAULT_DECIMAL Then
                SubtotalSpecified = False
            Else
                SubtotalSpecified = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' XmlSerializer reads SubtotalSpecified before writing Subtotal. When reading XML in,
    ''' assigning Subtotal through the setter above sets the flag again.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SubtotalSpecified As Boolean

    <System.Xml.Serialization.XmlAttribute("IVA")> _
    Public Property IVA As Decimal
        Get
            Return _IVA
        End Get
        Set(ByVal value As Decimal)
            _IVA = value
            ' Same rule as Subtotal: the stored value always changes, but the attribute is written
            ' only when IVA differs from the sentinel.
            If value = Utilities.DEFAULT_DECIMAL Then
                IVASpecified = False
            Else
                IVASpecified = True
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property IVASpecified As Boolean

    Private _FechaAdquisicion As String

    ''' <summary>
    ''' With no name given, the attribute is called FechaAdquisicion.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property FechaAdquisicion() As String
        Get
            Return _FechaAdquisicion
        End Get
        Set(ByVal Value As String)
            ' The incoming text goes through CDate2 and is then rendered by Utilities.Date2Str
            ' with the yyyy-MM-dd pattern. The getter returns that stored result, not the text the
            ' caller passed in.
            _FechaAdquisicion = Utilities.Date2Str(CDate2(Value), "yyyy-MM-dd")
        End Set
    End Property
    ''' <summary>
    ''' The attribute name contains an accented character, so any reader of this XML must match it
    ''' exactly.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("CaracterísticasDeObraoPieza"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property CaracterísticasDeObraoPieza As String
End Class
#End Region

#Region "PagoEnEspecie"
<Serializable()> _
Public Class PagoEnEspecie
    ''' <summary>
    ''' Every attribute here is a string, so one left as Nothing is omitted. Only Version has a
    ''' value from the start.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute("Version"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property Version As String = "1.0"
    <System.Xml.Serialization.XmlAttribute("CvePIC"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property CvePIC As String
    <System.Xml.Serialization.XmlAttribute("FolioSolDon"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property FolioSolDon As String
    <System.Xml.Serialization.XmlAttribute("PzaArtNombre"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property PzaArtNombre As String
    <System.Xml.Serialization.XmlAttribute("PzaArtTecn"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property PzaArtTecn As String
    <System.Xml.Serialization.XmlAttribute("PzaArtAProd"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property PzaArtAProd As String
    <System.Xml.Serialization.XmlAttribute("PzaArtDim"), Runtime.Serialization.DataMemberAttribute()> _
    Public Property PzaArtDim As String
End Class
#End Region

#Region "Pagos10"
<Serializable()> _
Public Class Pagos10
    Private _MonedaPDecimals As Integer = 0

    Private _MonedaDRDecimals As Integer = 0

    ''' <summary>
    ''' Each PagosPago becomes a repeated Pago element directly under the root, with no wrapping
    ''' list element.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("Pago")> _
    Public Property Pago As List(Of PagosPago)

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property Version As String = "1.0"
End Class

<Serializable()> _
Public Class PagosPago
    ''' <summary>
    ''' Unlike the ID in the other classes this one is a String, and like them it never reaches the
    ''' XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property ID As String
    ''' <summary>
    ''' Related documents become repeated DoctoRelacionado elements inside their Pago element.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("DoctoRelacionado")> _
    Public Property DoctoRelacionado As List(Of PagosPagoDoctoRelacionado)

    <System.Xml.Serialization.XmlElement("Impuestos")> _
    Public Property Impuestos As PagosPagoImpuestos

    ''' <summary>
    ''' Dates and codes in PagosPago are plain strings written exactly as given; unlike the other
    ''' date properties, nothing here formats or parses them.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property FechaPago As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property FormaDePagoP As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property MonedaP As String

    ''' <summary>
    ''' Starts at the sentinel, so the exchange rate is not emitted until a real value is assigned.
    ''' </summary>
    Private _TipoCambioP As Decimal = Utilities.DEFAULT_DECIMAL

    <System.Xml.Serialization.XmlAttribute()> _
    Public Property TipoCambioP As Decimal
        Get
            Return _TipoCambioP
        End Get
        Set(ByVal value As Decimal)
            ' Three cases: the sentinel clears the flag but leaves the old stored value; a
            ' negative value exits without changing the value or the flag; anything else is stored
            ' and sets the flag. For example, after setting 20.5, setting -1 keeps 20.5 and the
            ' flag stays True.
            If value = Utilities.DEFAULT_DECIMAL Then
                Me.TipoCambioPSpecified = False
            Else
                If value < 0 Then
                    Exit Property
                Else
                    _TipoCambioP = value
                    Me.TipoCambioPSpecified = True
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' XmlSerializer writes TipoCambioP only while this is True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property TipoCambioPSpecified As Boolean = False

    ''' <summary>
    ''' Monto has no Specified flag, so it is always written, even as 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property Monto As Decimal
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NumOperacion As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property RfcEmisorCtaOrd As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property NomBancoOrdExt As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CtaOrdenante As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property RfcEmisorCtaBen As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CtaBeneficiario As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property TipoCadPago As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CertPago As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property CadPago As String
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property SelloPago As String
End Class

#End Region
