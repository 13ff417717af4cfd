' Holds the recipient's data as XML attributes, plus repeated SubContratacion elements. The start
' date is kept as a Date and carried through a text property that omits the attribute at a marker
' date. The two salary amounts use the reset-value and Specified-flag pattern and start
' unspecified from the constructor. RFCEmpleado and Nombre are plain fields that are kept out of
' the XML.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<Serializable()>
Public Class ReceptorNomina1_2
    ''' <summary>
    ''' This marker equals Date.MinValue and is also the initial FechaInicioRelLaboral, so an
    ''' unassigned start date yields no attribute. It is declared before the property, so it is
    ''' already set when the property's initializer reads it.
    ''' </summary>
    Dim _fechaBaseRelacionLaboral As Date = New Date(1, 1, 1)

    <DataMember()> <XmlAttribute("Curp")> Public Property CURP As String
    <DataMember()> <XmlAttribute()> Public Property NumSeguridadSocial As String
    <XmlIgnore()> Public Property FechaInicioRelLaboral As Date = _fechaBaseRelacionLaboral
    '(xs:date: Fecha, expresada en el formato: CCYY-MM-DD, se debe usar guiones. Ej: 2015-12-31)
    Private _FechaInicioRelLaboralTexto As String
    <DataMember()> <XmlAttribute("FechaInicioRelLaboral")> Public Property FechaInicioRelLaboralTexto As String
        Get
            ' A start date of 2015-12-31 is written as 2015-12-31. The marker date gives Nothing,
            ' which XmlSerializer omits.
            If FechaInicioRelLaboral = _fechaBaseRelacionLaboral Then Return Nothing
            Return String.Format("{0:yyyy-MM-dd}", FechaInicioRelLaboral)
        End Get
        Set(value As String)
            ' Nothing or empty text restores the marker instead of reaching Date.Parse, so a blank
            ' attribute reads back as no date. Other text that cannot be parsed still throws.
            If String.IsNullOrEmpty(value) Then
                FechaInicioRelLaboral = _fechaBaseRelacionLaboral
                Return
            End If
            FechaInicioRelLaboral = Date.Parse(value)
            _FechaInicioRelLaboralTexto = value
        End Set
    End Property

    ''' <summary>
    ''' The attribute name carries the diaeresis, so the XML must use Antigüedad exactly.
    ''' </summary>
    <DataMember()> <XmlAttribute("Antigüedad")> Public Property Antiguedad As String ''(PnYD - P es el indicador de periodo y Y o D son indicadores numéricos para años y/días. Ej: P1Y03D)' />
    <DataMember()> <XmlAttribute()> Public Property TipoContrato As String '(catCFDI:tcTipoContrato. Ej: <xs:enumeration value="01"/>)
    <DataMember()> <XmlAttribute()> Public Property Sindicalizado As String '(Cadena de texto  “Si” o “No” Ej: <xs:enumeration value="Sí"/> <xs:enumeration value="No"/>)
    <DataMember()> <XmlAttribute()> Public Property TipoJornada As String '(catCFDI:tcTipoJornada. Ej: <xs:enumeration value="01"/>)
    <DataMember()> <XmlAttribute()> Public Property TipoRegimen As String '(catCFDI:tcTipoRegimen. Ej: <xs:enumeration value="02"/>)
    <DataMember()> <XmlAttribute()> Public Property NumEmpleado As String
    <DataMember()> <XmlAttribute()> Public Property Departamento As String
    <DataMember()> <XmlAttribute()> Public Property Puesto As String
    <DataMember()> <XmlAttribute()> Public Property RiesgoPuesto As String '(catCFDI:tcRiesgoPuesto. Ej: <xs:enumeration value="1"/>)'
    <DataMember()> <XmlAttribute()> Public Property PeriodicidadPago As String '(catCFDI:tcPeriodicidadPago. Ej: <xs:enumeration value="01"/>)
    <DataMember()> <XmlAttribute()> Public Property Banco As String '(catCFDI:tcBanco. Ej: <xs:enumeration value="002"/>)
    <DataMember()> <XmlAttribute()> Public Property CuentaBancaria As String ' (sin espacios ni guiones)'
    Private _SalarioBaseCotApor As Decimal
    <XmlAttribute()> Public Property SalarioBaseCotApor As Decimal
        Get
            Return _SalarioBaseCotApor
        End Get
        Set(value As Decimal)
            ' Both salary setters share one rule: Utilities.DEFAULT_DECIMAL resets the amount and
            ' clears the flag, other negatives are ignored, and zero or above is stored and marked
            ' for output.
            If value = Utilities.DEFAULT_DECIMAL Then
                _SalarioBaseCotApor = Utilities.DEFAULT_DECIMAL
                SalarioBaseCotAporSpecified = False
                Return
            End If
            If value < 0 Then Return
            _SalarioBaseCotApor = value
            SalarioBaseCotAporSpecified = True
        End Set
    End Property
    <XmlIgnore()> Public SalarioBaseCotAporSpecified As Boolean = 0

    Private _SalarioDiarioIntegrado As Decimal
    <XmlAttribute("SalarioDiarioIntegrado")> Public Property SalarioDiarioIntegrado As Decimal
        Get
            Return _SalarioDiarioIntegrado
        End Get
        Set(value As Decimal)
            If value = Utilities.DEFAULT_DECIMAL Then
                _SalarioDiarioIntegrado = Utilities.DEFAULT_DECIMAL
                SalarioDiarioIntegradoSpecified = False
                Return
            End If
            If value < 0 Then Return
            _SalarioDiarioIntegrado = value
            SalarioDiarioIntegradoSpecified = True
        End Set
    End Property
    <XmlIgnore()> Public SalarioDiarioIntegradoSpecified As Boolean = 0
    ''' <summary>
    ''' Writes -1 straight into both fields and bypasses the setters, so both Specified flags stay
    ''' False until a salary is assigned.
    ''' </summary>
    Public Sub New()
        _SalarioBaseCotApor = -1D
        _SalarioDiarioIntegrado = -1D
    End Sub
    <DataMember()> <XmlAttribute("ClaveEntFed")> Public Property ClaveEntFed As String '(catCFDI:tcEstado. Ej: <xs:enumeration value="AGU"/>)'

    ''' <summary>
    ''' XmlElement on a list makes each item a SubContratacion element directly under the receptor,
    ''' with no wrapper element; a Nothing list writes none.
    ''' </summary>
    <XmlElement("SubContratacion")> Public Property ListaSubContratacion As List(Of SubContratacion)
    <XmlIgnore> Public RFCEmpleado As String
    <XmlIgnore> Public Nombre As String
End Class
