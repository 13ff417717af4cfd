' Holds hydrocarbon-expense data that XmlSerializer turns into XML attributes and child elements.
' One class carries the amounts, references and date of a related document. Two three-level trees
' describe activities (SubActividades, then Tareas) and cost centres (Yacimientos, then Pozos).
' Each list property is written as repeated elements with the given name, each scalar as an
' attribute, and every ID property is kept out of the XML. For six optional decimals the setter
' keeps a companion Specified flag in step, so assigning Utilities.DEFAULT_DECIMAL drops the
' attribute and any other value writes it; the date property does the same against the default
' Date.
Imports System.Xml.Serialization

''' <summary>
''' Flat record of one related document in which every value maps to an XML attribute of the same
''' name; with AnonymousType the class gets no named schema type of its own.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GastosHidrocarburosErogacionDocumentoRelacionado

    Private _OrigenErogacion As String

    Private _FolioFiscalVinculado As String

    Private _RFCProveedor As String

    ''' <summary>
    ''' The six optional amounts start at Utilities.DEFAULT_DECIMAL, the value their setters treat
    ''' as absent. Their Specified flags start False as Boolean defaults, so on a fresh instance
    ''' none of them is written until a setter runs.
    ''' </summary>
    Private _MontoTotalIVA As Decimal = Utilities.DEFAULT_DECIMAL

    Private _MontoRetencionISR As Decimal = Utilities.DEFAULT_DECIMAL

    Private _MontoRetencionIVA As Decimal = Utilities.DEFAULT_DECIMAL

    Private _MontoRetencionOtrosImpuestos As Decimal = Utilities.DEFAULT_DECIMAL

    Private _NumeroPedimentoVinculado As String

    Private _ClavePedimentoVinculado As String

    Private _ClavePagoPedimentoVinculado As String

    Private _MontoIVAPedimento As Decimal = Utilities.DEFAULT_DECIMAL

    Private _OtrosImpuestosPagadosPedimento As Decimal = Utilities.DEFAULT_DECIMAL

    ''' <summary>
    ''' Stays at the default Date until set, and the setter also stores Nothing, which is that same
    ''' default, when the incoming value counts as empty.
    ''' </summary>
    Private _FechaFolioFiscalVinculado As Date

    Private _Mes As String

    ''' <summary>
    ''' Unlike the other amounts this has no default marker and no Specified flag, so it starts at
    ''' zero and its attribute is always written, including a 0.
    ''' </summary>
    Private _MontoTotalErogaciones As Decimal

    ''' <summary>
    ''' Excluded from serialization, so it never appears in the written XML and is never filled when
    ''' reading one.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute> _
    Public Property ID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property OrigenErogacion() As String
        Get
            Return Me._OrigenErogacion
        End Get
        Set(value As String)
            Me._OrigenErogacion = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property FolioFiscalVinculado() As String
        Get
            Return Me._FolioFiscalVinculado
        End Get
        Set(value As String)
            Me._FolioFiscalVinculado = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property RFCProveedor() As String
        Get
            Return Me._RFCProveedor
        End Get
        Set(value As String)
            Me._RFCProveedor = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer writes this attribute only while MontoTotalIVASpecified is True. Assigning
    ''' Utilities.DEFAULT_DECIMAL clears the flag and the attribute is omitted, while assigning any
    ''' other amount sets it.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MontoTotalIVA() As Decimal
        Get
            Return Me._MontoTotalIVA
        End Get
        Set(value As Decimal)
            Me._MontoTotalIVA = value
            ' This is exact Decimal equality, so the flag reflects only the latest assignment, and
            ' setting the flag directly afterwards overrides it.
            If value = Utilities.DEFAULT_DECIMAL Then
                MontoTotalIVASpecified = False
            Else
                MontoTotalIVASpecified = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Public and settable, so a caller can force the attribute in or out regardless of the stored
    ''' amount; the flag itself never appears in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property MontoTotalIVASpecified() As Boolean

    ''' <summary>
    ''' Same pattern as MontoTotalIVA: the setter alone decides MontoRetencionISRSpecified, and the
    ''' property is written only while it is True.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MontoRetencionISR() As Decimal
        Get
            Return Me._MontoRetencionISR
        End Get
        Set(value As Decimal)
            Me._MontoRetencionISR = value
            If value = Utilities.DEFAULT_DECIMAL Then
                MontoRetencionISRSpecified = False
            Else
                MontoRetencionISRSpecified = True
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MontoRetencionISRSpecified() As Boolean

    ''' <summary>
    ''' The setter drives MontoRetencionIVASpecified the same way; reading the amount never changes
    ''' the flag.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MontoRetencionIVA() As Decimal
        Get
            Return Me._MontoRetencionIVA
        End Get
        Set(value As Decimal)
            Me._MontoRetencionIVA = value
            If value = Utilities.DEFAULT_DECIMAL Then
                MontoRetencionIVASpecified = False
            Else
                MontoRetencionIVASpecified = True
            End If
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MontoRetencionIVASpecified() As Boolean

    ''' <summary>
    ''' The setter drives MontoRetencionOtrosImpuestosSpecified, so the default marker leaves this
    ''' attribute out.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MontoRetencionOtrosImpuestos() As Decimal
        Get
            Return Me._MontoRetencionOtrosImpuestos
        End Get
        Set(value As Decimal)
            Me._MontoRetencionOtrosImpuestos = value
            If value = Utilities.DEFAULT_DECIMAL Then
                MontoRetencionOtrosImpuestosSpecified = False
            Else
                MontoRetencionOtrosImpuestosSpecified = True
            End If
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MontoRetencionOtrosImpuestosSpecified() As Boolean

    ''' <summary>
    ''' String attributes have no Specified flag: XmlSerializer omits one whose value is Nothing and
    ''' writes it otherwise, even when it is an empty string.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NumeroPedimentoVinculado() As String
        Get
            Return Me._NumeroPedimentoVinculado
        End Get
        Set(value As String)
            Me._NumeroPedimentoVinculado = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ClavePedimentoVinculado() As String
        Get
            Return Me._ClavePedimentoVinculado
        End Get
        Set(value As String)
            Me._ClavePedimentoVinculado = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ClavePagoPedimentoVinculado() As String
        Get
            Return Me._ClavePagoPedimentoVinculado
        End Get
        Set(value As String)
            Me._ClavePagoPedimentoVinculado = value
        End Set
    End Property

    ''' <summary>
    ''' The setter drives MontoIVAPedimentoSpecified, so only a value other than the default marker
    ''' reaches the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MontoIVAPedimento() As Decimal
        Get
            Return Me._MontoIVAPedimento
        End Get
        Set(value As Decimal)
            Me._MontoIVAPedimento = value
            If value = Utilities.DEFAULT_DECIMAL Then
                MontoIVAPedimentoSpecified = False
            Else
                MontoIVAPedimentoSpecified = True
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MontoIVAPedimentoSpecified() As Boolean

    ''' <summary>
    ''' The setter drives OtrosImpuestosPagadosPedimentoSpecified in the same way as the other
    ''' optional amounts.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property OtrosImpuestosPagadosPedimento() As Decimal
        Get
            Return Me._OtrosImpuestosPagadosPedimento
        End Get
        Set(value As Decimal)
            Me._OtrosImpuestosPagadosPedimento = value
            If value = Utilities.DEFAULT_DECIMAL Then
                OtrosImpuestosPagadosPedimentoSpecified = False
            Else
                OtrosImpuestosPagadosPedimentoSpecified = True
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property OtrosImpuestosPagadosPedimentoSpecified() As Boolean

    ''' <summary>
    ''' DataType date makes XmlSerializer write only the calendar date in yyyy-MM-dd form, dropping
    ''' any time of day.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")> _
    Public Property FechaFolioFiscalVinculado() As Date
        Get
            Return Me._FechaFolioFiscalVinculado
        End Get
        Set(value As Date)
            ' CDate2 is applied before the check. When its result equals New Date, the field is
            ' reset and the flag cleared, so the attribute is left out rather than written as the
            ' minimum date. Any other value is stored as passed in, not as CDate2 returned it.
            If CDate2(value) = New Date Then
                Me._FechaFolioFiscalVinculado = Nothing
                Me.FechaFolioFiscalVinculadoSpecified = False
            Else
                Me._FechaFolioFiscalVinculado = value
                Me.FechaFolioFiscalVinculadoSpecified = True
            End If
        End Set
    End Property
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FechaFolioFiscalVinculadoSpecified() As Boolean

    ''' <summary>
    ''' Written whenever it is not Nothing; no format or range is checked here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Mes() As String
        Get
            Return Me._Mes
        End Get
        Set(value As String)
            Me._Mes = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MontoTotalErogaciones() As Decimal
        Get
            Return Me._MontoTotalErogaciones
        End Get
        Set(value As Decimal)
            Me._MontoTotalErogaciones = value
        End Set
    End Property

End Class

''' <summary>
''' Top of the activity tree: each instance names one ActividadRelacionada and holds its
''' SubActividades, which in turn hold Tareas.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GastosHidrocarburosErogacionActividades

    ''' <summary>
    ''' Written as one SubActividades element per item directly inside this element, with no
    ''' wrapper, and a Nothing list writes none. The list is never created here, so callers assign
    ''' it before adding items.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("SubActividades")> _
    Public Property SubActividades() As System.Collections.Generic.List(Of GastosHidrocarburosErogacionActividadesSubActividades)

    Private _ActividadRelacionada As String

    <System.Xml.Serialization.XmlIgnoreAttribute> _
    Public Property ID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ActividadRelacionada() As String
        Get
            Return Me._ActividadRelacionada
        End Get
        Set(value As String)
            Me._ActividadRelacionada = value
        End Set
    End Property
End Class

''' <summary>
''' Middle level of the activity tree: a SubActividadRelacionada attribute plus repeated Tareas
''' elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GastosHidrocarburosErogacionActividadesSubActividades

    <System.Xml.Serialization.XmlElementAttribute("Tareas")> _
    Public Property Tareas() As System.Collections.Generic.List(Of GastosHidrocarburosErogacionActividadesSubActividadesTareas)

    Private _SubActividadRelacionada As String

    <System.Xml.Serialization.XmlIgnoreAttribute> _
    Public Property ID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SubActividadRelacionada() As String
        Get
            Return Me._SubActividadRelacionada
        End Get
        Set(value As String)
            Me._SubActividadRelacionada = value
        End Set
    End Property
End Class

''' <summary>
''' Leaf of the activity tree, carrying only the TareaRelacionada attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GastosHidrocarburosErogacionActividadesSubActividadesTareas

    Private _TareaRelacionada As String

    <System.Xml.Serialization.XmlIgnoreAttribute> _
    Public Property ID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TareaRelacionada() As String
        Get
            Return Me._TareaRelacionada
        End Get
        Set(value As String)
            Me._TareaRelacionada = value
        End Set
    End Property
End Class

''' <summary>
''' Top of the cost-centre tree: a Campo attribute with its Yacimientos, each of which holds Pozos.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GastosHidrocarburosErogacionCentroCostos

    ''' <summary>
    ''' Same list rules as SubActividades: unwrapped repeated elements, nothing written while
    ''' Nothing, and the caller creates the list.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Yacimientos")> _
    Public Property Yacimientos() As System.Collections.Generic.List(Of GastosHidrocarburosErogacionCentroCostosYacimientos)

    Private _Campo As String

    <System.Xml.Serialization.XmlIgnoreAttribute> _
    Public Property ID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Campo() As String
        Get
            Return Me._Campo
        End Get
        Set(value As String)
            Me._Campo = value
        End Set
    End Property
End Class

''' <summary>
''' Middle level of the cost-centre tree: a Yacimiento attribute with repeated Pozos elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GastosHidrocarburosErogacionCentroCostosYacimientos

    <System.Xml.Serialization.XmlElementAttribute("Pozos")> _
    Public Property Pozos() As System.Collections.Generic.List(Of GastosHidrocarburosErogacionCentroCostosYacimientosPozos)

    Private _Yacimiento As String

    <System.Xml.Serialization.XmlIgnoreAttribute> _
    Public Property ID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Yacimiento() As String
        Get
            Return Me._Yacimiento
        End Get
        Set(value As String)
            Me._Yacimiento = value
        End Set
    End Property
End Class

''' <summary>
''' Leaf of the cost-centre tree, carrying only the Pozo attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GastosHidrocarburosErogacionCentroCostosYacimientosPozos

    Private _Pozo As String

    ''' <summary>
    ''' As in the other classes, ID lives in memory only.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute>
    Public Property ID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Pozo() As String
        Get
            Return Me._Pozo
        End Get
        Set(value As String)
            Me._Pozo = value
        End Set
    End Property
End Class
