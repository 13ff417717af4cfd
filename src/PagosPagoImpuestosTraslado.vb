' Holds one transferred tax for XmlSerializer. Impuesto, TipoFactor and TasaOCuota are strings
' written as attributes exactly as supplied. Importe follows the DEFAULT_DECIMAL and
' ImporteSpecified rule, so it is omitted until a non-negative value other than DEFAULT_DECIMAL is
' assigned.
Imports System.Xml.Serialization
<Serializable()> Public Class PagosPagoImpuestosTraslado
    Private _Impuesto As String
    Private _TipoFactor As String
    ''' <summary>
    ''' Kept as a string, so the attribute text, including its number of decimals, is whatever the
    ''' caller passed.
    ''' </summary>
    Private _TasaOCuota As String
    Private _Importe As Decimal

    <XmlIgnoreAttribute()>
    Public Property ID As String

    <XmlAttribute()>
    Public Property Impuesto As String
        Set(value As String)
            _Impuesto = value
        End Set
        Get
            Return _Impuesto
        End Get
    End Property


    <XmlAttribute()>
    Public Property TipoFactor As String
        Set(value As String)
            _TipoFactor = value
        End Set
        Get
            Return _TipoFactor
        End Get
    End Property

    <XmlAttribute()>
    Public Property TasaOCuota As String
        Set(value As String)
            _TasaOCuota = value
        End Set
        Get
            Return _TasaOCuota
        End Get
    End Property


    <XmlAttribute()>
    Public Property Importe As Decimal
        Set(value As Decimal)
            If value = Utilities.DEFAULT_DECIMAL Then
                ImporteSpecified = False
            Else
                ' Negative amounts are ignored, which keeps the previous Importe and flag.
                If value >= 0 Then
                    _Importe = value
                    ImporteSpecified = True
                End If
            End If
        End Set
        Get
            Return _Importe
        End Get
    End Property
    <XmlIgnoreAttribute()>
    Public Property ImporteSpecified As Boolean = False

End Class
