' Defines the XmlSerializer shapes for the nodes in namespace CFDI3_3: issuer and recipient,
' document-level tax totals with withholding and transfer lines, and line items with their own
' taxes, customs numbers, property account and sub-parts. Every class is a plain holder. The only
' logic sits in setters that pair a decimal with an XxxSpecified flag, which XmlSerializer reads
' to decide whether to write that attribute. The flags are set only by those setters, so a value
' must be assigned through its property for the attribute to appear; Utilities.DEFAULT_DECIMAL
' marks a value as absent.
Imports System.Collections.Generic
Imports System.Xml
Imports System.Xml.Serialization

Namespace CFDI3_3
    ''' <summary>
    ''' Three string attributes named after their properties; XmlSerializer leaves out a string
    ''' attribute whose value is null, so an unset Rfc, Nombre or RegimenFiscal simply does not
    ''' appear.
    ''' </summary>
    <SerializableAttribute()>
    Public Class Emisor
        Private _Rfc As String
        Private _Nombre As String
        Private _RegimenFiscal As String
        <XmlAttribute()>
        Public Property Rfc() As String
            Get
                Return Me._Rfc
            End Get
            Set(ByVal value As String)
                Me._Rfc = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Nombre() As String
            Get
                Return Me._Nombre
            End Get
            Set(ByVal value As String)
                Me._Nombre = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property RegimenFiscal() As String
            Get
                Return Me._RegimenFiscal
            End Get
            Set(ByVal value As String)
                Me._RegimenFiscal = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Same layout as Emisor, with five string attributes, each left out of the XML while null.
    ''' </summary>
    <SerializableAttribute()>
    Public Class Receptor
        Private _Rfc As String
        Private _Nombre As String
        Private _ResidenciaFiscal As String
        Private _NumRegIdTrib As String
        Private _UsoCFDI As String
        <XmlAttribute()>
        Public Property Rfc() As String
            Get
                Return Me._Rfc
            End Get
            Set(ByVal value As String)
                Me._Rfc = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Nombre() As String
            Get
                Return Me._Nombre
            End Get
            Set(ByVal value As String)
                Me._Nombre = value
            End Set
        End Property
        <XmlAttribute()>
        Public Property ResidenciaFiscal() As String
            Get
                Return Me._ResidenciaFiscal
            End Get
            Set(ByVal value As String)
                Me._ResidenciaFiscal = value
            End Set
        End Property
        <XmlAttribute()>
        Public Property NumRegIdTrib() As String
            Get
                Return Me._NumRegIdTrib
            End Get
            Set(ByVal value As String)
                Me._NumRegIdTrib = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property UsoCFDI() As String
            Get
                Return Me._UsoCFDI
            End Get
            Set(ByVal value As String)
                Me._UsoCFDI = value
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this date out of the XML; it only travels with the object in memory.
        ''' </summary>
        <XmlIgnore> Public Property fechaCFDI As Date
    End Class
    ''' <summary>
    ''' Document-level tax summary: two total attributes, each written only while its Specified flag
    ''' is True, plus Retenciones and Traslados wrapper elements.
    ''' </summary>
    <SerializableAttribute()>
    Public Class Impuestos
        ''' <summary>
        ''' The field is initialised directly, so the setter never runs.
        ''' TotalImpuestosRetenidosSpecified keeps its Boolean default of False, and the total is
        ''' omitted until a value is assigned through the property.
        ''' </summary>
        Private _TotalImpuestosRetenidos As Decimal = Utilities.DEFAULT_DECIMAL
        Private _TotalImpuestosTrasladados As Decimal = Utilities.DEFAULT_DECIMAL
        Private _Retenciones As List(Of Retencion)
        Private _Traslados As List(Of Traslado)

        <XmlAttribute>
        Public Property TotalImpuestosRetenidos As Decimal
            Get
                Return _TotalImpuestosRetenidos
            End Get
            Set(ByVal value As Decimal)
                _TotalImpuestosRetenidos = value
                ' A value equal to DEFAULT_DECIMAL clears the flag, and any other value of zero or
                ' more sets it. A negative value that is not DEFAULT_DECIMAL stores the number but
                ' leaves the flag as the previous assignment left it: after 150.5 and then such a
                ' negative, the negative total is still written, while with no earlier assignment
                ' it is not.
                If value = Utilities.DEFAULT_DECIMAL Then
                    TotalImpuestosRetenidosSpecified = False
                ElseIf value >= 0 Then
                    TotalImpuestosRetenidosSpecified = True
                End If
            End Set
        End Property
        ''' <summary>
        ''' XmlSerializer pairs a public Boolean named after a member plus Specified with that
        ''' member and skips the member when the flag is False; XmlIgnore keeps the flag itself out
        ''' of the XML. Setting it by hand overrides what the setter chose.
        ''' </summary>
        <XmlIgnore>
        Public Property TotalImpuestosRetenidosSpecified As Boolean

        <XmlAttribute>
        Public Property TotalImpuestosTrasladados As Decimal
            Get
                Return _TotalImpuestosTrasladados
            End Get
            Set(ByVal value As Decimal)
                _TotalImpuestosTrasladados = value
                ' Same rule as TotalImpuestosRetenidos: DEFAULT_DECIMAL hides the attribute, zero
                ' or above shows it, and any other negative leaves the flag unchanged.
                If value = Utilities.DEFAULT_DECIMAL Then
                    TotalImpuestosTrasladadosSpecified = False
                ElseIf value >= 0 Then
                    TotalImpuestosTrasladadosSpecified = True
                End If
            End Set
        End Property
        <XmlIgnore>
        Public Property TotalImpuestosTrasladadosSpecified As Boolean

        ''' <summary>
        ''' XmlArrayItem gives a Retenciones wrapper element with one Retencion child per item; a
        ''' null list drops the wrapper, while an empty list writes an empty wrapper.
        ''' </summary>
        <XmlArrayItem(ElementName:="Retencion")>
        Public Property Retenciones() As List(Of Retencion)
            Get
                Return _Retenciones
            End Get
            Set(ByVal value As List(Of Retencion))
                _Retenciones = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper layout as Retenciones, named Traslados with Traslado children, written in
        ''' list order.
        ''' </summary>
        <XmlArrayItem(ElementName:="Traslado")>
        Public Property Traslados() As List(Of Traslado)
            Get
                Return _Traslados
            End Get
            Set(ByVal value As List(Of Traslado))
                _Traslados = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Document-level withholding line. Importe is a plain Decimal with no Specified flag, so it is
    ''' always written, even when zero.
    ''' </summary>
    <SerializableAttribute()>
    Public Class Retencion
        Private _Impuesto As String
        Private _Importe As Decimal

        ''' <summary>
        ''' Identifier for in-memory use only; XmlIgnore keeps it, like every ID property in these
        ''' classes, out of the XML.
        ''' </summary>
        <XmlIgnore> Public Property ID As String

        <XmlAttribute()>
        Public Property Impuesto() As String
            Get
                Return Me._Impuesto
            End Get
            Set(ByVal value As String)
                Me._Impuesto = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Importe() As Decimal
            Get
                Return Me._Importe
            End Get
            Set(ByVal value As Decimal)
                Me._Importe = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Document-level transfer line. Unlike TrasladoConcepto it has no Base, and TasaOCuota and
    ''' Importe always appear because neither has a Specified flag.
    ''' </summary>
    <SerializableAttribute()>
    Public Class Traslado
        Private _Impuesto As String
        Private _TipoFactor As String
        Private _TasaOCuota As Decimal
        Private _Importe As Decimal

        <XmlIgnore>
        Public Property ID As String
        <XmlAttribute()>
        Public Property Impuesto() As String
            Get
                Return Me._Impuesto
            End Get
            Set(ByVal value As String)
                Me._Impuesto = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property TipoFactor() As String
            Get
                Return Me._TipoFactor
            End Get
            Set(ByVal value As String)
                Me._TipoFactor = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property TasaOCuota() As Decimal
            Get
                Return Me._TasaOCuota
            End Get
            Set(ByVal value As Decimal)
                Me._TasaOCuota = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Importe() As Decimal
            Get
                Return Me._Importe
            End Get
            Set(ByVal value As Decimal)
                Me._Importe = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A line item: descriptive and amount attributes, plus child elements Impuestos,
    ''' InformacionAduanera, CuentaPredial, ComplementoConcepto and Parte. Among its decimals, only
    ''' Descuento can be left out of the XML.
    ''' </summary>
    <SerializableAttribute()>
    Public Class Concepto
        Private _ClaveUnidad As String
        Private _ClaveProdServ As String
        Private _NoIdentificacion As String
        Private _Cantidad As Decimal
        Private _Unidad As String
        Private _Descripcion As String
        Private _ValorUnitario As Decimal
        Private _Importe As Decimal
        ''' <summary>
        ''' Starting at DEFAULT_DECIMAL through the field rather than the setter leaves
        ''' DescuentoSpecified False, so a new Concepto writes no Descuento attribute.
        ''' </summary>
        Private _Descuento As Decimal = Utilities.DEFAULT_DECIMAL
        Private _ConceptoImpuestos As ImpuestosConcepto
        Private _CuentaPredial As CuentaPredial
        Private _ComplementoConcepto As ComplementoConcepto
        Private _InformacionAduanera As List(Of InformacionAduanera)
        Private _Partes As List(Of Parte)
        Private _FechaCFDI As DateTime
        ''' <summary>
        ''' ID and TotalConcepto are both ignored by the serializer. TotalConcepto is not computed
        ''' here from Cantidad, ValorUnitario or Importe; it holds whatever the caller assigns.
        ''' </summary>
        <XmlIgnore> Public Property ID As String
        <XmlIgnore>
        Public Property TotalConcepto As Decimal
        <XmlAttribute()>
        Public Property ClaveUnidad() As String
            Get
                Return Me._ClaveUnidad
            End Get
            Set(ByVal value As String)
                Me._ClaveUnidad = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property ClaveProdServ() As String
            Get
                Return Me._ClaveProdServ
            End Get
            Set(ByVal value As String)
                Me._ClaveProdServ = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property NoIdentificacion() As String
            Get
                Return Me._NoIdentificacion
            End Get
            Set(ByVal value As String)
                Me._NoIdentificacion = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Cantidad() As Decimal
            Get
                Return Me._Cantidad
            End Get
            Set(ByVal value As Decimal)
                Me._Cantidad = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Unidad() As String
            Get
                Return Me._Unidad
            End Get
            Set(ByVal value As String)
                Me._Unidad = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Descripcion() As String
            Get
                Return Me._Descripcion
            End Get
            Set(ByVal value As String)
                Me._Descripcion = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property ValorUnitario() As Decimal
            Get
                Return Me._ValorUnitario
            End Get
            Set(ByVal value As Decimal)
                Me._ValorUnitario = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Importe() As Decimal
            Get
                Return Me._Importe
            End Get
            Set(ByVal value As Decimal)
                Me._Importe = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Descuento() As Decimal
            Get
                Return Me._Descuento
            End Get
            Set(ByVal value As Decimal)
                Me._Descuento = value
                ' Unlike the Impuestos totals, every value other than DEFAULT_DECIMAL, negatives
                ' included, sets DescuentoSpecified. Assigning DEFAULT_DECIMAL back hides the
                ' attribute again.
                If value = Utilities.DEFAULT_DECIMAL Then
                    DescuentoSpecified = False
                Else
                    DescuentoSpecified = True
                End If
            End Set
        End Property
        <XmlIgnore>
        Public Property DescuentoSpecified As Boolean = False
        ''' <summary>
        ''' A single Impuestos child element holds the ImpuestosConcepto; a null value omits it.
        ''' </summary>
        <XmlElement(ElementName:="Impuestos", Form:=Schema.XmlSchemaForm.Qualified)>
        Public Property Impuestos() As ImpuestosConcepto
            Get
                Return Me._ConceptoImpuestos
            End Get
            Set(ByVal value As ImpuestosConcepto)
                Me._ConceptoImpuestos = value
            End Set
        End Property

        ''' <summary>
        ''' A list under XmlElement: each InformacionAduanera item is written as its own element
        ''' directly inside Concepto, with no wrapper.
        ''' </summary>
        <XmlElement(ElementName:="InformacionAduanera", Form:=Schema.XmlSchemaForm.Qualified)>
        Public Property InformacionAduanera() As List(Of InformacionAduanera)
            Get
                Return Me._InformacionAduanera
            End Get
            Set(ByVal value As List(Of InformacionAduanera))
                Me._InformacionAduanera = value
            End Set
        End Property

        ''' <summary>
        ''' CuentaPredial and ComplementoConcepto carry no XML attribute, so XmlSerializer writes
        ''' each as a child element named after the property whenever it is not null.
        ''' </summary>
        Public Property CuentaPredial() As CuentaPredial
            Get
                Return Me._CuentaPredial
            End Get
            Set(ByVal value As CuentaPredial)
                Me._CuentaPredial = value
            End Set
        End Property
        Public Property ComplementoConcepto() As ComplementoConcepto
            Get
                Return Me._ComplementoConcepto
            End Get
            Set(ByVal value As ComplementoConcepto)
                Me._ComplementoConcepto = value
            End Set
        End Property

        ''' <summary>
        ''' Each Parte is written directly under Concepto as a repeated Parte element, the same flat
        ''' layout as InformacionAduanera.
        ''' </summary>
        <XmlElement(ElementName:="Parte", Form:=Schema.XmlSchemaForm.Qualified)>
        Public Property Partes() As List(Of Parte)
            Get
                Return Me._Partes
            End Get
            Set(ByVal value As List(Of Parte))
                Me._Partes = value
            End Set
        End Property
        <XmlIgnore>
        Public Property fechaCFDI() As Date
            Get
                Return Me._FechaCFDI
            End Get
            Set(ByVal value As Date)
                Me._FechaCFDI = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Sub-part of a line item. ValorUnitario and Importe start at DEFAULT_DECIMAL with their flags
    ''' False, so both are omitted until assigned through their setters; Cantidad, a plain Decimal,
    ''' is always written.
    ''' </summary>
    <SerializableAttribute()>
    Public Class Parte
        Private _ClaveProdServ As String
        Private _NoIdentificacion As String
        Private _Cantidad As Decimal
        Private _Unidad As String
        Private _Descripcion As String
        Private _Importe As Decimal = Utilities.DEFAULT_DECIMAL
        Private _InformacionAduanera As List(Of InformacionAduanera)
        Private _ValorUnitario As Decimal = Utilities.DEFAULT_DECIMAL
        <XmlIgnore> Public Property ID As String
        <XmlAttribute()> Public Property ClaveProdServ() As String
            Get
                Return Me._ClaveProdServ
            End Get
            Set(ByVal value As String)
                Me._ClaveProdServ = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property NoIdentificacion() As String
            Get
                Return Me._NoIdentificacion
            End Get
            Set(ByVal value As String)
                Me._NoIdentificacion = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Cantidad() As Decimal
            Get
                Return Me._Cantidad
            End Get
            Set(ByVal value As Decimal)
                Me._Cantidad = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Unidad() As String
            Get
                Return Me._Unidad
            End Get
            Set(ByVal value As String)
                Me._Unidad = value
            End Set
        End Property

        <XmlAttribute()>
        Public Property Descripcion() As String
            Get
                Return Me._Descripcion
            End Get
            Set(ByVal value As String)
                Me._Descripcion = value
            End Set
        End Property


        <XmlAttribute()>
        Public Property ValorUnitario() As Decimal
            Get
                Return Me._ValorUnitario
            End Get
            Set(ByVal value As Decimal)
                Me._ValorUnitario = value
                ' Any value but DEFAULT_DECIMAL shows the attribute, and reassigning
                ' DEFAULT_DECIMAL hides it again.
                If value = Utilities.DEFAULT_DECIMAL Then
                    ValorUnitarioSpecified = False
                Else
                    ValorUnitarioSpecified = True
                End If
            End Set
        End Property
        <XmlIgnore>
        Public Property ValorUnitarioSpecified As Boolean = False

        <XmlAttribute()>
        Public Property Importe() As Decimal
            Get
                Return Me._Importe
            End Get
            Set(ByVal value As Decimal)
                Me._Importe = value
                ' Same pairing as ValorUnitario: ImporteSpecified follows whether the last Importe
                ' assigned differs from DEFAULT_DECIMAL.
                If value = Utilities.DEFAULT_DECIMAL Then
                    ImporteSpecified = False
                Else
                    ImporteSpecified = True
                End If
            End Set
        End Property

        <XmlIgnore>
        Public Property ImporteSpecified As Boolean = False

        ''' <summary>
        ''' Customs numbers for this part, written as repeated InformacionAduanera elements directly
        ''' inside Parte.
        ''' </summary>
        <XmlElement(ElementName:="InformacionAduanera", Form:=Schema.XmlSchemaForm.Qualified)>
        Public Property InformacionAduanera() As List(Of InformacionAduanera)
            Get
                Return Me._InformacionAduanera
            End Get
            Set(ByVal value As List(Of InformacionAduanera))
                Me._InformacionAduanera = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Per-item taxes, written as the Impuestos child of Concepto, with Traslados and Retenciones
    ''' wrapper elements.
    ''' </summary>
    <SerializableAttribute()>
    Public Class ImpuestosConcepto
        Private _Traslados As List(Of TrasladoConcepto)
        Private _Retenciones As List(Of RetencionConcepto)
        ''' <summary>
        ''' The wrapper is named Traslados, and each TrasladoConcepto is written as a Traslado
        ''' child. A null list omits the wrapper; an empty list writes it empty.
        ''' </summary>
        <XmlArrayItem(ElementName:="Traslado")>
        Public Property Traslados() As List(Of TrasladoConcepto)
            Get
                Return Me._Traslados
            End Get
            Set(ByVal value As List(Of TrasladoConcepto))
                Me._Traslados = value
            End Set
        End Property
        ''' <summary>
        ''' The wrapper is named Retenciones, and each RetencionConcepto is written as a Retencion
        ''' child, so the same names as the document-level lists hold different types here.
        ''' </summary>
        <XmlArrayItem(ElementName:="Retencion")>
        Public Property Retenciones() As List(Of RetencionConcepto)
            Get
                Return Me._Retenciones
            End Get
            Set(ByVal value As List(Of RetencionConcepto))
                Me._Retenciones = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Per-item withholding. Base, TasaOCuota and Importe are always written, since none has a
    ''' Specified flag; a null Impuesto or TipoFactor string is left out.
    ''' </summary>
    <SerializableAttribute()>
    Public Class RetencionConcepto
        Private _Base As Decimal
        Private _Impuesto As String
        Private _TipoFactor As String
        Private _TasaOCuota As Decimal
        Private _Importe As Decimal
        <XmlIgnore> Public Property ID As String
        <XmlAttribute()>
        Public Property Base() As Decimal
            Get
                Return Me._Base
            End Get
            Set(ByVal value As Decimal)
                Me._Base = value
            End Set
        End Property
        <XmlAttribute()>
        Public Property Impuesto() As String
            Get
                Return Me._Impuesto
            End Get
            Set(ByVal value As String)
                Me._Impuesto = value
            End Set
        End Property
        <XmlAttribute()>
        Public Property TipoFactor() As String
            Get
                Return Me._TipoFactor
            End Get
            Set(ByVal value As String)
                Me._TipoFactor = value
            End Set
        End Property
        <XmlAttribute()>
        Public Property TasaOCuota() As Decimal
            Get
                Return Me._TasaOCuota
            End Get
            Set(ByVal value As Decimal)
                Me._TasaOCuota = value
            End Set
        End Property
        <XmlAttribute()>
        Public Property Importe() As Decimal
            Get
                Return Me._Importe
            End Get
            Set(ByVal value As Decimal)
                Me._Importe = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Per-item transfer tax. Base is always written, while TasaOCuota and Importe start at
    ''' DEFAULT_DECIMAL and stay hidden until set to something else, so a transfer carrying only
    ''' Base, Impuesto and TipoFactor is written without a rate or an amount.
    ''' </summary>
    <SerializableAttribute()>
    Public Class TrasladoConcepto
        Private _Base As Decimal
        Private _Impuesto As String
        Private _TipoFactor As String
        Private _TasaOCuota As Decimal = Utilities.DEFAULT_DECIMAL
        Private _Importe As Decimal = Utilities.DEFAULT_DECIMAL

        <XmlIgnore> Public Property ID As String
        <XmlAttribute()>
        Public Property Base() As Decimal
            Get
                Return Me._Base
            End Get
            Set(ByVal value As Decimal)
                Me._Base = value
            End Set
        End Property
        <XmlAttribute()>
        Public Property Impuesto() As String
            Get
                Return Me._Impuesto
            End Get
            Set(ByVal value As String)
                Me._Impuesto = value
            End Set
        End Property
        <XmlAttribute()>
        Public Property TipoFactor() As String
            Get
                Return Me._TipoFactor
            End Get
            Set(ByVal value As String)
                Me._TipoFactor = value
            End Set
        End Property
        ''' <summary>
        ''' Declared before TasaOCuota, but XmlSerializer matches the flag to its member by name,
        ''' not by position.
        ''' </summary>
        <XmlIgnore>
        Public Property TasaOCuotaSpecified As Boolean = False
        <XmlAttribute()>
        Public Property TasaOCuota() As Decimal
            Get
                Return Me._TasaOCuota
            End Get
            Set(ByVal value As Decimal)
                Me._TasaOCuota = value
                ' Assigning DEFAULT_DECIMAL, for example when reusing an object, hides TasaOCuota
                ' again; any other value shows it.
                If value = Utilities.DEFAULT_DECIMAL Then
                    TasaOCuotaSpecified = False
                Else
                    TasaOCuotaSpecified = True
                End If
            End Set
        End Property

        <XmlAttribute()>
        Public Property Importe() As Decimal
            Get
                Return Me._Importe
            End Get
            Set(ByVal value As Decimal)
                Me._Importe = value
                ' ImporteSpecified follows whether the last Importe assigned differs from
                ' DEFAULT_DECIMAL, the same pairing as TasaOCuota.
                If value = Utilities.DEFAULT_DECIMAL Then
                    ImporteSpecified = False
                Else
                    ImporteSpecified = True
                End If
            End Set
        End Property
        <XmlIgnore>
        Public Property ImporteSpecified As Boolean = False
    End Class
    ''' <summary>
    ''' One customs record holding a single NumeroPedimento attribute.
    ''' </summary>
    <SerializableAttribute()>
    Public Class InformacionAduanera
        Private _NumeroPedimento As String
        <XmlIgnore> Public Property ID As String

        <XmlAttribute()>
        Public Property NumeroPedimento() As String
            Get
                Return Me._NumeroPedimento
            End Get
            Set(ByVal value As String)
                Me._NumeroPedimento = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one Numero attribute, written as the CuentaPredial child of Concepto when that
    ''' property is not null.
    ''' </summary>
    <SerializableAttribute()>
    Public Class CuentaPredial
        Private _Numero As String
        <XmlAttribute()>
        Public Property Numero() As String
            Get
                Return Me._Numero
            End Get
            Set(ByVal value As String)
                Me._Numero = value
            End Set
        End Property
    End Class

End Namespace
