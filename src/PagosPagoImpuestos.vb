''' <summary>
''' Groups a payment's taxes for XmlSerializer. Each list becomes a wrapper element whose items are
''' named Retencion or Traslado. The two totals follow the same DEFAULT_DECIMAL and Specified-flag
''' rule as the other amount properties, so a total that is unset or cleared is omitted.
''' </summary>
<Serializable()> Public Class PagosPagoImpuestos
    ''' <summary>
    ''' Both lists start as Nothing, so a caller must assign a list before adding items, or Add will
    ''' throw.
    ''' </summary>
    Private _Retenciones As List(Of PagosPagoImpuestosRetencion)
    Private _Traslados As List(Of PagosPagoImpuestosTraslado)
    Private _TotalImpuestosRetenidos As Decimal = Utilities.DEFAULT_DECIMAL
    Private _TotalImpuestosTrasladados As Decimal = Utilities.DEFAULT_DECIMAL

    ''' <summary>
    ''' IsNullable False makes the serializer skip Nothing entries in the list instead of writing
    ''' them as nil elements.
    ''' </summary>
    <Xml.Serialization.XmlArrayItemAttribute("Retencion", IsNullable:=False)>
    Public Property Retenciones() As List(Of PagosPagoImpuestosRetencion)
        Set(value As List(Of PagosPagoImpuestosRetencion))
            _Retenciones = value
        End Set
        Get
            Return _Retenciones
        End Get
    End Property

    <Xml.Serialization.XmlArrayItemAttribute("Traslado", IsNullable:=False)>
    Public Property Traslados() As List(Of PagosPagoImpuestosTraslado)
        Set(value As List(Of PagosPagoImpuestosTraslado))
            _Traslados = value
        End Set
        Get
            Return _Traslados
        End Get
    End Property

    <Xml.Serialization.XmlAttribute()>
    Public Property TotalImpuestosRetenidos As Decimal
        Set(value As Decimal)
            ' A negative total, such as -3.5, leaves both the stored total and its flag unchanged.
            If value = Utilities.DEFAULT_DECIMAL Then
                TotalImpuestosRetenidosSpecified = False
            Else
                If value >= 0 Then
                    _TotalImpuestosRetenidos = value
                    TotalImpuestosRetenidosSpecified = True
                End If
            End If
        End Set
        Get
            Return _TotalImpuestosRetenidos
        End Get
    End Property
    ''' <summary>
    ''' While this is False, the serializer omits TotalImpuestosRetenidos.
    ''' </summary>
    <Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TotalImpuestosRetenidosSpecified As Boolean = False

    <Xml.Serialization.XmlAttribute()>
    Public Property TotalImpuestosTrasladados As Decimal
        Set(value As Decimal)
            If value = Utilities.DEFAULT_DECIMAL Then
                TotalImpuestosTrasladadosSpecified = False
            Else
                If value >= 0 Then
                    _TotalImpuestosTrasladados = value
                    TotalImpuestosTrasladadosSpecified = True
                End If
            End If
        End Set
        Get
            Return _TotalImpuestosTrasladados
        End Get
    End Property
    <Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TotalImpuestosTrasladadosSpecified As Boolean = False

End Class
