''' <summary>
''' Holds one related-document entry for XmlSerializer. String properties pass straight through to
''' attributes. Each Decimal amount is paired with a Specified flag, which the serializer finds by
''' its name and reads to decide whether to write that attribute. A setter given
''' Utilities.DEFAULT_DECIMAL clears the flag and leaves the stored amount as it was. A negative
''' value changes neither the amount nor the flag, and any other value is stored and sets the flag.
''' ID is kept out of the XML.
''' </summary>
<Serializable()> Public Class PagosPagoDoctoRelacionado

    Private _IdDocumento As String
    Private _Serie As String
    Private _Folio As String
    Private _MonedaDR As String
    ''' <summary>
    ''' Amounts start at DEFAULT_DECIMAL with their flags False, so an amount that is never assigned
    ''' is left out of the XML.
    ''' </summary>
    Private _TipoCambioDR As Decimal = Utilities.DEFAULT_DECIMAL
    Private _MetodoDePagoDR As String
    Private _NumParcialidad As String
    Private _ImpSaldoAnt As Decimal = Utilities.DEFAULT_DECIMAL
    Private _ImpPagado As Decimal = Utilities.DEFAULT_DECIMAL
    Private _ImpSaldoInsoluto As Decimal = Utilities.DEFAULT_DECIMAL

    ''' <summary>
    ''' Excluded from serialization, so ID never appears in the XML and is not filled in when the
    ''' XML is read back.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public Property ID As String
    <Xml.Serialization.XmlAttribute()>
    Public Property IdDocumento As String
        Set(value As String)
            _IdDocumento = value
        End Set
        Get
            Return _IdDocumento
        End Get
    End Property

    <Xml.Serialization.XmlAttribute()>
    Public Property Serie As String
        Set(value As String)
            _Serie = value
        End Set
        Get
            Return _Serie
        End Get
    End Property

    <Xml.Serialization.XmlAttribute()>
    Public Property Folio As String
        Set(value As String)
            _Folio = value
        End Set
        Get
            Return _Folio
        End Get
    End Property


    <Xml.Serialization.XmlAttribute()>
    Public Property MonedaDR As String
        Set(value As String)
            _MonedaDR = value
        End Set
        Get
            Return _MonedaDR
        End Get
    End Property

    <Xml.Serialization.XmlAttribute()>
    Public Property TipoCambioDR As Decimal
        Set(value As Decimal)
            ' Example: after TipoCambioDR = 20.5 the flag is True; assigning DEFAULT_DECIMAL
            ' afterwards drops the attribute from output, though the getter still returns 20.5.
            If value = Utilities.DEFAULT_DECIMAL Then
                TipoCambioDRSpecified = False
            Else
                ' Negative values fail this test, so assigning -1 changes neither _TipoCambioDR
                ' nor TipoCambioDRSpecified.
                If value >= 0 Then
                    _TipoCambioDR = value
                    TipoCambioDRSpecified = True
                End If
            End If
        End Set
        Get
            Return _TipoCambioDR
        End Get
    End Property
    ''' <summary>
    ''' XmlSerializer links this flag to TipoCambioDR by its name; while it is False the
    ''' TipoCambioDR attribute is not written.
    ''' </summary>
    <Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TipoCambioDRSpecified As Boolean = False

    <Xml.Serialization.XmlAttribute()>
    Public Property MetodoDePagoDR As String
        Set(value As String)
            _MetodoDePagoDR = value
        End Set
        Get
            Return _MetodoDePagoDR
        End Get
    End Property

    ''' <summary>
    ''' The attribute is typed as xsd integer although the property holds a string, so this class
    ''' does no numeric conversion or check on the value.
    ''' </summary>
    <Xml.Serialization.XmlAttribute(DataType:="integer")>
    Public Property NumParcialidad As String
        Set(value As String)
            _NumParcialidad = value
        End Set
        Get
            Return _NumParcialidad
        End Get
    End Property

    <Xml.Serialization.XmlAttribute()>
    Public Property ImpSaldoAnt As Decimal
        Set(value As Decimal)
            ' Same rule as TipoCambioDR: DEFAULT_DECIMAL hides the attribute and negative values
            ' are ignored.
            If value = Utilities.DEFAULT_DECIMAL Then
                ImpSaldoAntSpecified = False
            Else
                If value >= 0 Then
                    _ImpSaldoAnt = value
                    ImpSaldoAntSpecified = True
                End If
            End If
        End Set
        Get
            Return _ImpSaldoAnt
        End Get
    End Property
    <Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ImpSaldoAntSpecified As Boolean = False

    <Xml.Serialization.XmlAttribute()>
    Public Property ImpPagado As Decimal
        Set(value As Decimal)
            If value = Utilities.DEFAULT_DECIMAL Then
                ImpPagadoSpecified = False
            Else
                If value >= 0 Then
                    _ImpPagado = value
                    ImpPagadoSpecified = True
                End If
            End If
        End Set
        Get
            Return _ImpPagado
        End Get
    End Property
    <Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ImpPagadoSpecified As Boolean = False

    <Xml.Serialization.XmlAttribute()>
    Public Property ImpSaldoInsoluto As Decimal
        Set(value As Decimal)
            If value = Utilities.DEFAULT_DECIMAL Then
                ImpSaldoInsolutoSpecified = False
            Else
                If value >= 0 Then
                    _ImpSaldoInsoluto = value
                    ImpSaldoInsolutoSpecified = True
                End If
            End If
        End Set
        Get
            Return _ImpSaldoInsoluto
        End Get
    End Property
    <Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ImpSaldoInsolutoSpecified As Boolean = False

End Class
