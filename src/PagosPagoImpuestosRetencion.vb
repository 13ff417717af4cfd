' Holds one withheld tax, serialized as attributes. Impuesto is copied as given, and Importe
' appears only after a non-negative value other than Utilities.DEFAULT_DECIMAL sets
' ImporteSpecified. ID never reaches the XML.
Imports System.Xml.Serialization
<Serializable()> Public Class PagosPagoImpuestosRetencion

    Private _Impuesto As String
    ''' <summary>
    ''' No initializer, so _Importe starts at zero while ImporteSpecified stays False until a valid
    ''' assignment.
    ''' </summary>
    Private _Importe As Decimal

    <XmlIgnoreAttribute> _
    Public Property ID As String

    <XmlAttribute()> _
    Public Property Impuesto As String
        Set(value As String)
            _Impuesto = value
        End Set
        Get
            Return _Impuesto
        End Get
    End Property


    <XmlAttribute()>
    Public Property Importe As Decimal
        Set(value As Decimal)
            If value = Utilities.DEFAULT_DECIMAL Then
                ImporteSpecified = False
            Else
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

    <XmlIgnoreAttribute> _
    Public Property ImporteSpecified As Boolean = False

End Class
