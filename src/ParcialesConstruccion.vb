''' <summary>
''' Plain data for XmlSerializer. ParcialesConstruccion writes Version and NumPerLicoAut as
''' attributes plus one Inmueble child element, and Inmueble writes each of its nine address parts
''' as an attribute of the same name. Setters store values with no check, so an empty string becomes
''' an empty attribute while a Nothing string is left out.
''' </summary>
<Serializable()> _
Public Class ParcialesConstruccion
    
    Private _Version As String
    ''' <summary>
    ''' Nothing until assigned, and while it is Nothing no Inmueble element is written.
    ''' </summary>
    Private _Inmueble As Inmueble 
	Private _NumPerLicoAut As String
	
    ''' <summary>
    ''' The explicit names in these attributes fix the XML names, so renaming a property does not
    ''' change the output, but changing the quoted string would.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlElementAttribute("Inmueble")>  _
    Public Property Inmueble() As Inmueble
        Get
            Return Me._Inmueble
        End Get
        Set
            Me._Inmueble = value
        End Set
    End Property
    
    ''' <summary>
    ''' Version has no default value, so the attribute is absent unless a caller sets it.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("Version")>  _
    Public Property Version() As String
        Get
            Return Me._Version
        End Get
        Set
            Me._Version = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("NumPerLicoAut")>  _
    Public Property NumPerLicoAut() As String
        Get
            Return Me._NumPerLicoAut
        End Get
        Set
            Me._NumPerLicoAut = value
        End Set
    End Property     
End Class

''' <summary>
''' Child element of ParcialesConstruccion; every member is a String, stored and returned exactly as
''' given.
''' </summary>
<Serializable()> _
Public Class Inmueble
    
    Private _Calle As String
    Private _NoExterior As String
    Private _NoInterior As String
    Private _Colonia As String
    Private _Localidad As String
    Private _Referencia As String
    Private _Municipio As String
    Private _Estado As String
    ''' <summary>
    ''' CodigoPostal is a String, so leading zeros are kept exactly as supplied.
    ''' </summary>
    Private _CodigoPostal As String
    
    <System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("Calle")>  _
    Public Property Calle() As String
        Get
            Return Me._Calle
        End Get
        Set
            Me._Calle = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("NoExterior")>  _
    Public Property NoExterior() As String
        Get
            Return Me._NoExterior
        End Get
        Set
            Me._NoExterior = value
        End Set
    End Property
	<System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("NoInterior")>  _
    Public Property NoInterior() As String
        Get
            Return Me._NoInterior
        End Get
        Set
            Me._NoInterior = value
        End Set
    End Property
	<System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("Colonia")>  _
    Public Property Colonia() As String
        Get
            Return Me._Colonia
        End Get
        Set
            Me._Colonia = value
        End Set
    End Property
	<System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("Localidad")>  _
    Public Property Localidad() As String
        Get
            Return Me._Localidad
        End Get
        Set
            Me._Localidad = value
        End Set
    End Property
	<System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("Referencia")>  _
    Public Property Referencia() As String
        Get
            Return Me._Referencia
        End Get
        Set
            Me._Referencia = value
        End Set
    End Property
	<System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("Municipio")>  _
    Public Property Municipio() As String
        Get
            Return Me._Municipio
        End Get
        Set
            Me._Municipio = value
        End Set
    End Property
	<System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("Estado")>  _
    Public Property Estado() As String
        Get
            Return Me._Estado
        End Get
        Set
            Me._Estado = value
        End Set
    End Property
	<System.Runtime.Serialization.DataMemberAttribute(),  _
     System.Xml.Serialization.XmlAttributeAttribute("CodigoPostal")>  _
    Public Property CodigoPostal() As String
        Get
            Return Me._CodigoPostal
        End Get
        Set
            Me._CodigoPostal = value
        End Set
    End Property	
End Class
