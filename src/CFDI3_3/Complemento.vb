' Defines the object model for the complement sections of a CFDI 3.3 document so that
' XmlSerializer can read and write them. Complemento holds the document-level complements and
' ComplementoConcepto the ones attached to a single line item. Each property's XmlElement
' attribute fixes the element name and XML namespace it maps to, and a property left as Nothing
' produces no element. acreditamientoIEPS and instEducativas set their version attribute in the
' constructor, so a new instance already carries it. DomicilioCliente is a plain set of strings
' with no XML mapping attributes.
Imports System.Xml.Serialization
Imports System.Web

Namespace CFDI3_3
#Region "CFDI3_3"

    ''' <summary>
    ''' Carries no XML mapping attributes, so when serialized, XmlSerializer writes each property as
    ''' a child element named exactly like the property. Nothing here validates or formats the
    ''' string values.
    ''' </summary>
    <Serializable> Public Class DomicilioCliente
        Public Property NombreCliente As String
        Public Property Telefono As String
        Public Property Calle As String
        Public Property NumeroExterior As String
        Public Property NumeroInterior As String
        Public Property Colonia As String
        Public Property Localidad As String
        Public Property Referencia As String
        Public Property Municipio As String
        Public Property Estado As String
        Public Property Pais As String
        Public Property CodigoPostal As String
        ''' <summary>
        ''' Explicit parameterless constructor, which XmlSerializer needs to create instances while
        ''' reading; it leaves every property Nothing.
        ''' </summary>
        Public Sub New()

        End Sub
    End Class


    ''' <summary>
    ''' Every property is independent and optional. XmlSerializer emits only the ones that are not
    ''' Nothing, so a caller fills in just the complements the document needs.
    ''' </summary>
    <Serializable()> Public Class Complemento
        Private _TimbreFiscalDigital As TimbreFiscalDigital11
        ''' <summary>
        ''' Starts as Nothing rather than an empty list, so a caller must assign a list before
        ''' adding payroll items; a Nothing list writes no Nomina elements.
        ''' </summary>
        Private _Nomina As List(Of Nomina1_2) = Nothing
        Private _ComercioExterior As ComercioExterior11
        Private _Pagos As Pagos10
        Private _Aerolineas As Aerolineas
        Private _CertificadoDestruccion As CertificadoDestruccion
        Private _ImpuestosLocales As ImpuestosLocales
        Private _INE As INE
        Private _Divisas As Divisas
        Private _LeyendasFiscales As LeyendasFiscales
        Private _Donatarias As Donatarias
        Private _PagoEnEspecie As PagoEnEspecie
        Private _TuristaPasajeroExtranjero As TuristaPasajeroExtranjero
        Private _ObrasArteAntiguedades As ObrasArteAntiguedades


        Private _ValesDeDespensa As ValesDeDespensa
        Private _VehiculoUsado As VehiculoUsado
        Private _parcialesconstruccion As ParcialesConstruccion
        Private _EstadoDeCuentaCombustible As EstadoDeCuentaCombustible
        Private _EstadoDeCuentaCombustible12 As ecc12.EstadoDeCuentaCombustible12

        ''' <summary>
        ''' The explicit name and namespace mean the stamp is written as TimbreFiscalDigital in its
        ''' own namespace, and on reading only an element with that exact name and namespace fills
        ''' this property.
        ''' </summary>
        <XmlElement("TimbreFiscalDigital", Namespace:="http://www.sat.gob.mx/TimbreFiscalDigital")> _
        Public Property TimbreFiscalDigital() As TimbreFiscalDigital11
            Get
                Return _TimbreFiscalDigital
            End Get
            Set(value As TimbreFiscalDigital11)
                _TimbreFiscalDigital = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement on a List makes each Nomina1_2 item a separate Nomina element placed directly
        ''' under Complemento, with no wrapping element; an empty or Nothing list writes nothing.
        ''' </summary>
        <XmlElement(Namespace:="http://www.sat.gob.mx/nomina12")> _
        Public Property Nomina() As List(Of Nomina1_2)
            Get
                Return _Nomina
            End Get
            Set(value As List(Of Nomina1_2))
                _Nomina = value
            End Set
        End Property

        ''' <summary>
        ''' With no explicit name, the element takes the property name, so this maps to
        ''' ComercioExterior and the type's version suffix never appears in the XML; Pagos below
        ''' follows the same rule.
        ''' </summary>
        <XmlElement(Namespace:="http://www.sat.gob.mx/ComercioExterior11")> _
        Public Property ComercioExterior() As ComercioExterior11
            Get
                Return _ComercioExterior
            End Get
            Set(value As ComercioExterior11)
                _ComercioExterior = value
            End Set
        End Property

        <XmlElement(Namespace:="http://www.sat.gob.mx/Pagos")> _
        Public Property Pagos() As Pagos10
            Get
                Return _Pagos
            End Get
            Set(value As Pagos10)
                _Pagos = value
            End Set
        End Property

        <XmlElement(Namespace:="http://www.sat.gob.mx/aerolineas")> _
        Public Property Aerolineas() As Aerolineas
            Get
                Return _Aerolineas
            End Get
            Set(value As Aerolineas)
                _Aerolineas = value
            End Set
        End Property

        ''' <summary>
        ''' The element name here is all lowercase and differs from the property name. Renaming the
        ''' property leaves the XML unchanged, but editing this string changes what is written and
        ''' what is recognised on reading.
        ''' </summary>
        <XmlElement("certificadodedestruccion", Namespace:="http://www.sat.gob.mx/certificadodestruccion")> _
        Public Property CertificadoDestruccion As CertificadoDestruccion
            Get
                Return Me._CertificadoDestruccion
            End Get
            Set(value As CertificadoDestruccion)
                Me._CertificadoDestruccion = value
            End Set
        End Property
        <XmlElement(Namespace:="http://www.sat.gob.mx/implocal")> _
        Public Property ImpuestosLocales As ImpuestosLocales
            Get
                Return Me._ImpuestosLocales
            End Get
            Set(value As ImpuestosLocales)
                Me._ImpuestosLocales = value
            End Set
        End Property
        <XmlElement(Namespace:="http://www.sat.gob.mx/ine")> _
        Public Property INE As INE
            Get
                Return Me._INE
            End Get
            Set(value As INE)
                Me._INE = value
            End Set
        End Property
        <XmlElement(Namespace:="http://www.sat.gob.mx/divisas")> _
        Public Property Divisas As Divisas
            Get
                Return Me._Divisas
            End Get
            Set(value As Divisas)
                Me._Divisas = value
            End Set
        End Property
        <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.sat.gob.mx/leyendasFiscales")> _
        Public Property LeyendasFiscales() As LeyendasFiscales
            Get
                Return Me._LeyendasFiscales
            End Get
            Set(value As LeyendasFiscales)
                Me._LeyendasFiscales = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.sat.gob.mx/donat")> _
        Public Property Donatarias() As Donatarias
            Get
                Return Me._Donatarias
            End Get
            Set(value As Donatarias)
                Me._Donatarias = value
            End Set
        End Property
        <XmlElementAttribute(Namespace:="http://www.sat.gob.mx/pagoenespecie")> _
        Public Property PagoEnEspecie() As PagoEnEspecie
            Get
                Return Me._PagoEnEspecie
            End Get
            Set(value As PagoEnEspecie)
                Me._PagoEnEspecie = value
            End Set
        End Property
        <XmlElementAttribute(Namespace:="http://www.sat.gob.mx/TuristaPasajeroExtranjero")> _
        Public Property TuristaPasajeroExtranjero() As TuristaPasajeroExtranjero
            Get
                Return Me._TuristaPasajeroExtranjero
            End Get
            Set(value As TuristaPasajeroExtranjero)
                Me._TuristaPasajeroExtranjero = value
            End Set
        End Property
        ''' <summary>
        ''' Like CertificadoDestruccion, the lowercase element name obrasarteantiguedades is fixed
        ''' by the attribute rather than taken from the property name.
        ''' </summary>
        <XmlElementAttribute("obrasarteantiguedades", Namespace:="http://www.sat.gob.mx/arteantiguedades")> _
        Public Property ObrasArteAntiguedades() As ObrasArteAntiguedades
            Get
                Return Me._ObrasArteAntiguedades
            End Get
            Set(value As ObrasArteAntiguedades)
                Me._ObrasArteAntiguedades = value
            End Set
        End Property

        <XmlElementAttribute(Namespace:="http://www.sat.gob.mx/valesdedespensa")> _
        Public Property ValesDeDespensa() As ValesDeDespensa
            Get
                Return Me._ValesDeDespensa
            End Get
            Set(value As ValesDeDespensa)
                Me._ValesDeDespensa = value
            End Set
        End Property
        <XmlElementAttribute(Namespace:="http://www.sat.gob.mx/vehiculousado")> _
        Public Property VehiculoUsado() As VehiculoUsado
            Get
                Return Me._VehiculoUsado
            End Get
            Set(value As VehiculoUsado)
                Me._VehiculoUsado = value
            End Set
        End Property
        ''' <summary>
        ''' The property name itself is lowercase and no element name is given, so
        ''' parcialesconstruccion is also the element name; renaming the property would change the
        ''' serialized XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.sat.gob.mx/servicioparcialconstruccion")> _
        Public Property parcialesconstruccion() As ParcialesConstruccion
            Get
                Return Me._parcialesconstruccion
            End Get
            Set(value As ParcialesConstruccion)
                Me._parcialesconstruccion = value
            End Set
        End Property
        <System.Xml.Serialization.XmlElementAttribute(Namespace:="http://www.sat.gob.mx/EstadoDeCuentaCombustible")> _
        Public Property EstadoDeCuentaCombustible() As EstadoDeCuentaCombustible
            Get
                Return Me._EstadoDeCuentaCombustible
            End Get
            Set(value As EstadoDeCuentaCombustible)
                Me._EstadoDeCuentaCombustible = value
            End Set
        End Property
        ''' <summary>
        ''' Shares the element name EstadoDeCuentaCombustible with the property above but uses a
        ''' different namespace, so the serializer tells the two apart by namespace alone. On
        ''' reading, an element in this namespace fills only this property; if both properties are
        ''' set, both elements are written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(ElementName:="EstadoDeCuentaCombustible", Namespace:="http://www.sat.gob.mx/EstadoDeCuentaCombustible12")> _
        Public Property EstadoDeCuentaCombustible12() As ecc12.EstadoDeCuentaCombustible12
            Get
                Return Me._EstadoDeCuentaCombustible12
            End Get
            Set(value As ecc12.EstadoDeCuentaCombustible12)
                Me._EstadoDeCuentaCombustible12 = value
            End Set
        End Property
        Private _ConsumoDeCombustibles As ConsumoDeCombustibles
        Private _ConsumoDeCombustibles11 As ConsumoDeCombustibles11

        <XmlElement(Namespace:="http://www.sat.gob.mx/consumodecombustibles")> _
        Public Property ConsumoDeCombustibles() As ConsumoDeCombustibles
            Get
                Return Me._ConsumoDeCombustibles
            End Get
            Set(value As ConsumoDeCombustibles)
                Me._ConsumoDeCombustibles = value
            End Set
        End Property
        ''' <summary>
        ''' Same pattern as EstadoDeCuentaCombustible12: the element name matches that of
        ''' ConsumoDeCombustibles, and only the namespace decides which of the two properties an
        ''' incoming element fills.
        ''' </summary>
        <XmlElement(ElementName:="ConsumoDeCombustibles", Namespace:="http://www.sat.gob.mx/ConsumoDeCombustibles11")> _
        Public Property ConsumoDeCombustibles11() As ConsumoDeCombustibles11
            Get
                Return Me._ConsumoDeCombustibles11
            End Get
            Set(value As ConsumoDeCombustibles11)
                Me._ConsumoDeCombustibles11 = value
            End Set
        End Property

        <XmlElement(Namespace:="http://www.sat.gob.mx/notariospublicos")> _
        Public Property NotariosPublicos() As NotariosPublicos
            Get
                Return Me._NotariosPublicos
            End Get
            Set(value As NotariosPublicos)
                Me._NotariosPublicos = value
            End Set
        End Property

        Private _NotariosPublicos As NotariosPublicos

        <XmlElement(Namespace:="http://www.sat.gob.mx/pfic")> _
        Public Property PFintegranteCoordinado() As PFintegranteCoordinado
            Get
                Return Me._PFintegranteCoordinado
            End Get
            Set(value As PFintegranteCoordinado)
                Me._PFintegranteCoordinado = value
            End Set
        End Property

        Private _PFintegranteCoordinado As PFintegranteCoordinado

        <XmlElement("renovacionysustitucionvehiculos", Namespace:="http://www.sat.gob.mx/renovacionysustitucionvehiculos")> _
        Public Property RenovacionYSustitucionVehiculos() As renovacionysustitucionvehiculos
            Get
                Return Me._RenovacionYSustitucionVehiculos
            End Get
            Set(value As renovacionysustitucionvehiculos)
                Me._RenovacionYSustitucionVehiculos = value
            End Set
        End Property

        Private _RenovacionYSustitucionVehiculos As renovacionysustitucionvehiculos

        ''' <summary>
        ''' The attribute fixes the lowercase element name detallista, so the capitalised property
        ''' name Detallista never appears in the XML.
        ''' </summary>
        <XmlElement("detallista", Namespace:="http://www.sat.gob.mx/detallista")> _
        Public Property Detallista() As detallista
            Get
                Return Me._Detallista
            End Get
            Set(value As detallista)
                Me._Detallista = value
            End Set
        End Property

        Private _Detallista As detallista
        ''' <summary>
        ''' No element name is given, so the element is written under the property name
        ''' IngresosHidrocarburos in the namespace shown.
        ''' </summary>
        <XmlElement(Namespace:="http://www.sat.gob.mx/IngresosHidrocarburos10")> _
        Public Property IngresosHidrocarburos() As IngresosHidrocarburos.IngresosHidrocarburos
            Get
                Return Me._IngresosHidrocarburos
            End Get
            Set(value As IngresosHidrocarburos.IngresosHidrocarburos)
                Me._IngresosHidrocarburos = value
            End Set
        End Property

        Private _IngresosHidrocarburos As IngresosHidrocarburos.IngresosHidrocarburos

        <XmlElement("GastosHidrocarburos", Namespace:="http://www.sat.gob.mx/GastosHidrocarburos10")> _
        Public Property GastosHidrocarburos() As GastosHidrocarburos
            Get
                Return Me._GastosHidrocarburos
            End Get
            Set(value As GastosHidrocarburos)
                Me._GastosHidrocarburos = value
            End Set
        End Property

        Private _GastosHidrocarburos As GastosHidrocarburos
    End Class

    ''' <summary>
    ''' Per-concept counterpart of Complemento: it holds the complements for one line item, and as
    ''' there, only properties that are not Nothing are written.
    ''' </summary>
    <Serializable> Public Class ComplementoConcepto
        Private _InstEducativas As instEducativas
        Private _VentaVehiculos As VentaVehiculos11
        Private _PorCuentadeTerceros As PorCuentadeTerceros11

        <XmlElement(Namespace:="http://www.sat.gob.mx/iedu")> _
        Public Property instEducativas() As instEducativas
            Get
                Return Me._InstEducativas
            End Get
            Set(value As instEducativas)
                Me._InstEducativas = value
            End Set
        End Property

        ''' <summary>
        ''' The element is named VentaVehiculos after the property, while its content comes from the
        ''' VentaVehiculos11 type and its version attribute.
        ''' </summary>
        <XmlElement(Namespace:="http://www.sat.gob.mx/ventavehiculos")> _
        Public Property VentaVehiculos() As VentaVehiculos11
            Get
                Return Me._VentaVehiculos
            End Get
            Set(value As VentaVehiculos11)
                Me._VentaVehiculos = value
            End Set
        End Property

        ''' <summary>
        ''' The explicit name keeps the element as PorCuentadeTerceros even though the type name
        ''' carries a version suffix.
        ''' </summary>
        <XmlElement("PorCuentadeTerceros", Namespace:="http://www.sat.gob.mx/terceros")> _
        Public Property PorCuentadeTerceros() As PorCuentadeTerceros11
            Get
                Return Me._PorCuentadeTerceros
            End Get
            Set(value As PorCuentadeTerceros11)
                Me._PorCuentadeTerceros = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Holds two string values, Version and TAR. Both are written as XML attributes on the element
    ''' that contains an instance.
    ''' </summary>
    <Serializable()>
    Public Class acreditamientoIEPS
        Private _Version As String

        Private _TAR As String

        ''' <summary>
        ''' XmlAttribute maps the property to the attribute named Version for XmlSerializer, and
        ''' DataMember also marks it for data-contract serialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(),
        System.Xml.Serialization.XmlAttributeAttribute("Version")>
        Public Property Version() As String
            Get
                Return Me._Version
            End Get
            Set(value As String)
                Me._Version = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(),
        System.Xml.Serialization.XmlAttributeAttribute("TAR")>
        Public Property TAR() As String
            Get
                Return Me._TAR
            End Get
            Set(value As String)
                Me._TAR = value
            End Set
        End Property

        ''' <summary>
        ''' Sets Version to 1.0 through the property. XmlSerializer runs this constructor before
        ''' applying attributes from the input, so a document with no Version attribute still
        ''' deserializes with 1.0, while one that has the attribute overwrites it.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Version = "1.0"

        End Sub
    End Class

    ''' <summary>
    ''' Six string attributes, all stored exactly as assigned with no format checks; version is
    ''' preset by the constructor.
    ''' </summary>
    <Serializable()> Public Class instEducativas
        Private _version As String

        Private _nombreAlumno As String

        Private _CURP As String

        Private _nivelEducativo As String

        Private _autRVOE As String

        Private _rfcPago As String

        ''' <summary>
        ''' The attribute name is lowercase version, unlike Version in acreditamientoIEPS; XML
        ''' attribute names are case-sensitive, so the two spellings are not interchangeable.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(),
        System.Xml.Serialization.XmlAttributeAttribute("version")>
        Public Property version() As String
            Get
                Return Me._version
            End Get
            Set(value As String)
                Me._version = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(),
         System.Xml.Serialization.XmlAttributeAttribute("nombreAlumno")>
        Public Property nombreAlumno() As String
            Get
                Return Me._nombreAlumno
            End Get
            Set(value As String)
                Me._nombreAlumno = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(),
         System.Xml.Serialization.XmlAttributeAttribute("CURP")>
        Public Property CURP() As String
            Get
                Return Me._CURP
            End Get
            Set(value As String)
                Me._CURP = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(),
         System.Xml.Serialization.XmlAttributeAttribute("nivelEducativo")>
        Public Property nivelEducativo() As String
            Get
                Return Me._nivelEducativo
            End Get
            Set(value As String)
                Me._nivelEducativo = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(),
         System.Xml.Serialization.XmlAttributeAttribute("autRVOE")>
        Public Property autRVOE() As String
            Get
                Return Me._autRVOE
            End Get
            Set(value As String)
                Me._autRVOE = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(),
         System.Xml.Serialization.XmlAttributeAttribute("rfcPago")>
        Public Property rfcPago() As String
            Get
                Return Me._rfcPago
            End Get
            Set(value As String)
                Me._rfcPago = value
            End Set
        End Property

        ''' <summary>
        ''' Same defaulting as acreditamientoIEPS: version starts as 1.0 and keeps that value
        ''' through deserialization unless the input has its own version attribute.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.version = "1.0"

        End Sub
    End Class


#End Region
End Namespace
