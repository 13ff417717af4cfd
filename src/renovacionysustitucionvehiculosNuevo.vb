' Declares XML-serializable classes for a new-vehicle record and for SPEI transfer data. The
' vehicle class maps its four properties to attributes of an anonymous type in the
' renovacionysustitucionvehiculos namespace. For SPEI data, Complemento_SPEI.CargarDesdeXML turns
' a byte array holding one SPEI_Tercero document into a Complemento_SPEI whose list has that
' single entry. Each SPEI_Tercero carries its payment attributes plus an Ordenante and a
' Beneficiario child element, which hold the account details of the two sides.
Imports System.Xml.Serialization

Imports System.Collections.Generic

#Region "VEHICULOS NUEVOS"

''' <summary>
''' AnonymousType makes XmlSerializer treat this class as an unnamed inline type in the given
''' namespace. Each property becomes an attribute named exactly like the property, including Año.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sat.gob.mx/renovacionysustitucionvehiculos")>  _
Public Class renovacionysustitucionvehiculosDecretoSustitVehicularVehiculoNuvoSemEnajenadoFabAlPerm
    
    Private añoField As Integer
    
    Private modeloField As String
    
    Private numPlacasField As String
    
    Private rFCField As String

    ''' <summary>
    ''' An Integer attribute with no Specified flag, so it is always written, as 0 if never set; the
    ''' three string attributes are left out when they are Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Año() As Integer
        Get
            Return Me.añoField
        End Get
        Set
            Me.añoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Modelo() As String
        Get
            Return Me.modeloField
        End Get
        Set
            Me.modeloField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumPlacas() As String
        Get
            Return Me.numPlacasField
        End Get
        Set
            Me.numPlacasField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property RFC() As String
        Get
            Return Me.rFCField
        End Get
        Set
            Me.rFCField = value
        End Set
    End Property
End Class

#End Region

''' <summary>
''' A container for SPEI_Tercero entries. SPEIS serializes as repeated qualified SPEI_Tercero
''' elements with no wrapper element around them.
''' </summary>
<Global.System.SerializableAttribute()> _
Public Class Complemento_SPEI
    Private _SPEIS As List(Of SPEI_Tercero)

    <System.Xml.Serialization.XmlElementAttribute(ElementName:="SPEI_Tercero", Form:=System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property SPEIS() As List(Of SPEI_Tercero)
        Get
            Return Me._SPEIS
        End Get
        Set(value As List(Of SPEI_Tercero))
            Me._SPEIS = value
        End Set
    End Property

    ''' <summary>
    ''' Deserializes with a serializer for SPEI_Tercero, not for this class, so the bytes must hold
    ''' a single SPEI_Tercero root element in no namespace. Any failure, such as malformed XML,
    ''' another root element or a Nothing array, is swallowed and Nothing is returned, so callers
    ''' must check for Nothing.
    ''' </summary>
    Public Shared Function CargarDesdeXML(cadenaXML() As Byte) As Complemento_SPEI
        Dim res As Complemento_SPEI = Nothing

        Try
            Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream(cadenaXML)

            'Specifying where to start reading from in a MemoryStream...
            stream.Position = 0

            Dim serializer As XmlSerializer = New Xml.Serialization.XmlSerializer(GetType(SPEI_Tercero))
            Dim temp As SPEI_Tercero = serializer.Deserialize(stream)

            ' The container is created only after Deserialize returns, so a failed read never
            ' yields a half-filled container, and a successful one always yields exactly one
            ' entry.
            res = New Complemento_SPEI
            res.SPEIS = New List(Of SPEI_Tercero)
            res.SPEIS.Add(temp)

        Catch ex As Exception

        End Try

        Return res
    End Function


End Class
''' <summary>
''' One transfer. FechaOperacion, Hora, ClaveSPEI, sello, numeroCertificado and cadenaCDA are
''' attributes, and Beneficiario and Ordenante are child elements named after their properties.
''' FechaOperacion and Hora are plain strings, so no date or time format is checked or applied.
''' </summary>
<System.SerializableAttribute> Public Class SPEI_Tercero

    Dim _FechaOperacion As String
    <Xml.Serialization.XmlAttribute()>
    Public Property FechaOperacion As String
        Get
            Return _FechaOperacion
        End Get
        Set(value As String)
            _FechaOperacion = value
        End Set
    End Property
    Dim _Hora As String
    <Xml.Serialization.XmlAttribute()>
    Public Property Hora As String
        Get
            Return _Hora
        End Get
        Set(value As String)
            _Hora = value
        End Set
    End Property

    Dim _ClaveSPEI As Integer
    ''' <summary>
    ''' ClaveSPEI is an Integer, so it is always written, as 0 when unset. An attribute value that
    ''' is not an integer makes deserialization fail, and CargarDesdeXML then returns Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    <Xml.Serialization.XmlAttributeAttribute("ClaveSPEI")>
    Public Property ClaveSPEI() As Integer
        Get
            Return _ClaveSPEI
        End Get
        Set(value As Integer)
            _ClaveSPEI = value
        End Set
    End Property
    Dim _sello As String
    <System.Runtime.Serialization.DataMember()>
    <Xml.Serialization.XmlAttributeAttribute("sello")>
    Public Property sello() As String
        Get
            Return _sello
        End Get
        Set(value As String)
            _sello = value
        End Set
    End Property
    Dim _numeroCertificado As String
    <System.Runtime.Serialization.DataMember()>
    <Xml.Serialization.XmlAttributeAttribute("numeroCertificado")>
    Public Property numeroCertificado() As String
        Get
            Return _numeroCertificado
        End Get
        Set(value As String)
            _numeroCertificado = value
        End Set
    End Property

    Dim _cadenaCDA As String
    <System.Runtime.Serialization.DataMember()>
    <Xml.Serialization.XmlAttributeAttribute("cadenaCDA")>
    Public Property cadenaCDA() As String
        Get
            Return _cadenaCDA
        End Get
        Set(value As String)
            _cadenaCDA = value
        End Set
    End Property

    Dim _Beneficiario As Beneficiario
    Public Property Beneficiario() As Beneficiario
        Get
            Return _Beneficiario
        End Get
        Set(value As Beneficiario)
            _Beneficiario = value
        End Set
    End Property

    Dim _Ordenante As Ordenante
    Public Property Ordenante() As Ordenante
        Get
            Return _Ordenante
        End Get
        Set(value As Ordenante)
            _Ordenante = value
        End Set
    End Property


    ''' <summary>
    ''' A public field kept out of the XML. It starts at 0 and exists only on the in-memory object.
    ''' </summary>
    <Xml.Serialization.XmlIgnore> Public ID As Integer = 0

End Class
''' <summary>
''' The sender's account details, all written as attributes. TipoCuenta is a Decimal, so it is
''' always written, as 0 when unset, while the string attributes are dropped when they are Nothing.
''' </summary>
<System.SerializableAttribute()> Public Class Ordenante

    Dim _BancoEmisor As String
    ''' <summary>
    ''' The DataMember attributes have no effect on XmlSerializer; the names given in the
    ''' XmlAttribute attributes are what the XML uses.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("BancoEmisor")> _
    Public Property BancoEmisor() As String
        Get
            Return _BancoEmisor
        End Get
        Set(value As String)
            _BancoEmisor = value
        End Set
    End Property
    Dim _Nombre As String
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("Nombre")> _
    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(value As String)
            _Nombre = value
        End Set
    End Property
    Dim _TipoCuenta As Decimal
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("TipoCuenta")> _
    Public Property TipoCuenta() As Decimal
        Get
            Return _TipoCuenta
        End Get
        Set(value As Decimal)
            _TipoCuenta = value
        End Set
    End Property
    Dim _Cuenta As String
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("Cuenta")> _
    Public Property Cuenta() As String
        Get
            Return _Cuenta
        End Get
        Set(value As String)
            _Cuenta = value
        End Set
    End Property
    Dim _RFC As String
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("RFC")> _
    Public Property RFC() As String
        Get
            Return _RFC
        End Get
        Set(value As String)
            _RFC = value
        End Set
    End Property
End Class
''' <summary>
''' The receiver's account details: the same attributes as Ordenante plus Concepto, IVA and
''' MontoPago. The three Decimal attributes, TipoCuenta, IVA and MontoPago, are always written,
''' while the strings appear only when set.
''' </summary>
<System.SerializableAttribute()> Public Class Beneficiario
    Dim _BancoReceptor As String
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("BancoReceptor")> _
    Public Property BancoReceptor() As String
        Get
            Return _BancoReceptor
        End Get
        Set(value As String)
            _BancoReceptor = value
        End Set
    End Property
    Dim _Nombre As String
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("Nombre")> _
    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(value As String)
            _Nombre = value
        End Set
    End Property
    Dim _TipoCuenta As Decimal
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("TipoCuenta")> _
    Public Property TipoCuenta() As Decimal
        Get
            Return _TipoCuenta
        End Get
        Set(value As Decimal)
            _TipoCuenta = value
        End Set
    End Property
    Dim _Cuenta As String
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("Cuenta")> _
    Public Property Cuenta() As String
        Get
            Return _Cuenta
        End Get
        Set(value As String)
            _Cuenta = value
        End Set
    End Property
    Dim _RFC As String
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("RFC")> _
    Public Property RFC() As String
        Get
            Return _RFC
        End Get
        Set(value As String)
            _RFC = value
        End Set
    End Property
    Dim _Concepto As String
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("Concepto")> _
    Public Property Concepto() As String
        Get
            Return _Concepto
        End Get
        Set(value As String)
            _Concepto = value
        End Set
    End Property
    Dim _IVA As Decimal
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("IVA")> _
    Public Property IVA() As Decimal
        Get
            Return _IVA
        End Get
        Set(value As Decimal)
            _IVA = value
        End Set
    End Property
    Dim _MontoPago As Decimal
    <System.Runtime.Serialization.DataMember()> _
    <Xml.Serialization.XmlAttributeAttribute("MontoPago")> _
    Public Property MontoPago() As Decimal
        Get
            Return _MontoPago
        End Get
        Set(value As Decimal)
            _MontoPago = value
        End Set
    End Property


End Class
