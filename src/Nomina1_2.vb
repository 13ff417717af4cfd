' Represents a document that XmlSerializer turns into XML and back. Dates and the day count are
' typed values, and they reach the XML through string attribute properties. Each decimal total
' uses a reset value and a Specified flag, so an unset total is left out. CalcularTotales fills
' the totals from the Percepciones, Deducciones and OtrosPagos sections and must run before
' ObtenerXML, which serializes whatever is currently set. CargarNominaDesdeXML builds an instance
' from bytes, renumbers the items of each section from 100 and drops sections whose lists are
' empty or absent.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<Serializable()>
Public Class Nomina1_2
    ''' <summary>
    ''' Marker for the three payment dates: a date equal to it makes its text property return
    ''' Nothing, and XmlSerializer writes no attribute for a Nothing string. A Date never assigned
    ''' holds Date.MinValue, which is not this marker.
    ''' </summary>
    Dim _fechaBase As Date = New Date(1923, 1, 1)

    <XmlIgnore()> Public Property ID As String
    <DataMember()> <XmlAttribute()> Public Property Version As String = "1.2"
    <DataMember()> <XmlAttribute()> Public Property TipoNomina As String '(Cadena de texto “O” para Ordinaria o “E” para Extraordinaria)' Ej: <xs:enumeration value="O"/> <xs:enumeration value="E"/>
    ''' <summary>
    ''' This value is excluded from the XML; the FechaPago attribute is read and written through
    ''' FechaPagoTexto instead.
    ''' </summary>
    <XmlIgnore()> Public Property FechaPago As Date
    Private _FechaPagoTexto As String
    <DataMember()> <XmlAttribute("FechaPago")> Public Property FechaPagoTexto As String '(dateFechas: tipo especial derivado de la unión de los tipos definidos tcFechaH y tcFecha, dado que cumplen un propósito similar. Ej: 2012-12-31 para fecha; 2012-12-31T23:59:59' para fecha y hora)
        Get
            ' Only the date part is formatted, so 2012-12-31 23:59:59 is written as 2012-12-31.
            If FechaPago = _fechaBase Then Return Nothing
            Return String.Format("{0:yyyy-MM-dd}", FechaPago)
        End Get
        Set(value As String)
            ' Date.Parse throws on Nothing or unreadable text, which makes the whole
            ' deserialization fail. Text with a time keeps that time here, but the time is lost
            ' again on output.
            FechaPago = Date.Parse(value)
            _FechaPagoTexto = value
        End Set
    End Property

    ''' <summary>
    ''' FechaInicialPago and FechaFinalPago below use the same Date-plus-text pairing and marker
    ''' date as FechaPago.
    ''' </summary>
    <XmlIgnore()> Public Property FechaInicialPago As Date
    Private _FechaInicialPagoTexto As String ' (dateFechas: tipo especial derivado de la unión de los tipos definidos tcFechaH y tcFecha, dado que cumplen un propósito similar. Ej: 2012-12-31 para fecha; 2012-12-31T23:59:59' para fecha y hora)
    <DataMember()> <XmlAttribute("FechaInicialPago")> Public Property FechaInicialPagoTexto As String
        Get
            If FechaInicialPago = _fechaBase Then Return Nothing
            Return String.Format("{0:yyyy-MM-dd}", FechaInicialPago)
        End Get
        Set(value As String)
            FechaInicialPago = Date.Parse(value)
            _FechaInicialPagoTexto = value
        End Set
    End Property

    <XmlIgnore()> Public Property FechaFinalPago As Date
    Private _FechaFinalPagoTexto As String ' (dateFechas: tipo especial derivado de la unión de los tipos definidos tcFechaH y tcFecha, dado que cumplen un propósito similar. Ej: 2012-12-31 para fecha; 2012-12-31T23:59:59' para fecha y hora)
    <DataMember()> <XmlAttribute("FechaFinalPago")> Public Property FechaFinalPagoTexto As String
        Get
            If FechaFinalPago = _fechaBase Then Return Nothing
            Return String.Format("{0:yyyy-MM-dd}", FechaFinalPago)
        End Get
        Set(value As String)
            FechaFinalPago = Date.Parse(value)
            _FechaFinalPagoTexto = value
        End Set
    End Property

    ''' <summary>
    ''' The day count is excluded from the XML and travels through NumDiasPagadosTexto. Nothing sets
    ''' it in the constructor, so it starts at 0.
    ''' </summary>
    <XmlIgnore()> Public Property NumDiasPagados As Decimal
    Private _NumDiasPagadosTexto As String
    <DataMember()> <XmlAttribute("NumDiasPagados")> Public Property NumDiasPagadosTexto As String ' (decimal mayor que 0 (cero) y con 3 decimales. Ej: 90.375).
        Get
            ' -1 omits the attribute. Otherwise the invariant culture keeps a period as separator
            ' and Decimal keeps its scale, so 90.50 is written as 90.50.
            If NumDiasPagados = -1D Then Return Nothing
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}", NumDiasPagados)
        End Get
        Set(value As String)
            Dim numvalue As Decimal = 0.0
            ' Resets to 0 first, so text that fails TryParse, including Nothing, leaves 0 instead
            ' of an earlier value. NumberStyles.Number accepts thousands separators, so 1,234.5
            ' becomes 1234.5.
            NumDiasPagados = 0.0
            If Decimal.TryParse(value, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, numvalue) Then
                NumDiasPagados = numvalue
            End If
        End Set
    End Property

    ''' <summary>
    ''' Recomputes all three totals from the current sections. A missing section, or a sum that is
    ''' not positive, sets the total to Utilities.DEFAULT_DECIMAL, which clears its Specified flag
    ''' so the attribute is omitted.
    ''' </summary>
    Public Sub CalcularTotales()

        If PercepcionesNomina1_2 IsNot Nothing Then
            ' The child totals are refreshed first because the sum below reads them. The total
            ' then restarts at 0, so repeated calls do not accumulate.
            PercepcionesNomina1_2.CalcularTotales()
            TotalPercepciones = 0
            ' Subtotals equal to Utilities.DEFAULT_DECIMAL count as absent. For example,
            ' TotalSueldos 1000, TotalSeparacionIndemnizacion unset and
            ' TotalJubilacionPensionRetiro 500 give 1500.
            If PercepcionesNomina1_2.TotalSueldos <> Utilities.DEFAULT_DECIMAL Then
                TotalPercepciones += PercepcionesNomina1_2.TotalSueldos
            End If
            If PercepcionesNomina1_2.TotalSeparacionIndemnizacion <> Utilities.DEFAULT_DECIMAL Then
                TotalPercepciones += PercepcionesNomina1_2.TotalSeparacionIndemnizacion
            End If
            If PercepcionesNomina1_2.TotalJubilacionPensionRetiro <> Utilities.DEFAULT_DECIMAL Then
                TotalPercepciones += PercepcionesNomina1_2.TotalJubilacionPensionRetiro
            End If
            If TotalPercepciones <= 0 Then
                TotalPercepciones = Utilities.DEFAULT_DECIMAL
            End If
        Else
            TotalPercepciones = Utilities.DEFAULT_DECIMAL
        End If
        If DeduccionesNomina1_2 IsNot Nothing Then
            ' Deductions follow the same scheme, summing only TotalImpuestosRetenidos and
            ' TotalOtrasDeducciones after the child recalculates them.
            DeduccionesNomina1_2.CalcularTotales()
            TotalDeducciones = 0
            If DeduccionesNomina1_2.TotalImpuestosRetenidos <> Utilities.DEFAULT_DECIMAL Then
                TotalDeducciones += DeduccionesNomina1_2.TotalImpuestosRetenidos
            End If
            If DeduccionesNomina1_2.TotalOtrasDeducciones <> Utilities.DEFAULT_DECIMAL Then
                TotalDeducciones += DeduccionesNomina1_2.TotalOtrasDeducciones
            End If
            If TotalDeducciones <= 0 Then
                TotalDeducciones = Utilities.DEFAULT_DECIMAL
            End If
        Else
            TotalDeducciones = Utilities.DEFAULT_DECIMAL
        End If
        If (OtrosPagos IsNot Nothing) Then
            ' There is no child recalculation here: each item's Importe is added directly, without
            ' a reset-value check. A Nothing or empty list leaves 0, which the next test turns
            ' into an omitted attribute.
            TotalOtrosPagos = 0
            If OtrosPagos.ListaOtroPago IsNot Nothing Then
                For Y As Integer = 0 To OtrosPagos.ListaOtroPago.Count - 1
                    TotalOtrosPagos += OtrosPagos.ListaOtroPago(Y).Importe
                Next
            End If
            If TotalOtrosPagos <= 0 Then
                TotalOtrosPagos = Utilities.DEFAULT_DECIMAL
            End If
        Else
            TotalOtrosPagos = Utilities.DEFAULT_DECIMAL
        End If

    End Sub

    Private _TotalPercepciones As Decimal
    <XmlAttribute()> Public Property TotalPercepciones As Decimal
        Get
            Return _TotalPercepciones
        End Get
        Set(value As Decimal)
            ' Utilities.DEFAULT_DECIMAL acts as a reset: it is stored and the Specified flag is
            ' cleared, so XmlSerializer leaves the attribute out.
            If value = Utilities.DEFAULT_DECIMAL Then
                _TotalPercepciones = Utilities.DEFAULT_DECIMAL
                TotalPercepcionesSpecified = False
                Return
            End If
            ' Any other negative value is ignored, which keeps both the previous amount and its
            ' flag. Zero and positive values are stored and marked for output.
            If value < 0 Then Return
            _TotalPercepciones = value
            TotalPercepcionesSpecified = True
        End Set
    End Property
    ''' <summary>
    ''' XmlSerializer consults a public Boolean named after the member plus Specified. It writes
    ''' TotalPercepciones only while that Boolean is True, and the initializer 0 means False.
    ''' </summary>
    <XmlIgnore()> Public TotalPercepcionesSpecified As Boolean = 0

    Private _TotalDeducciones As Decimal
    <XmlAttribute()> Public Property TotalDeducciones As Decimal
        Get
            Return _TotalDeducciones
        End Get
        Set(value As Decimal)
            If value = Utilities.DEFAULT_DECIMAL Then
                _TotalDeducciones = Utilities.DEFAULT_DECIMAL
                TotalDeduccionesSpecified = False
                Return
            End If
            If value < 0 Then Return
            _TotalDeducciones = value
            TotalDeduccionesSpecified = True
        End Set
    End Property
    <XmlIgnore()> Public TotalDeduccionesSpecified As Boolean = 0

    Private _TotalOtrosPagos As Decimal
    <XmlAttribute()> Public Property TotalOtrosPagos As Decimal
        Get
            Return _TotalOtrosPagos
        End Get
        Set(value As Decimal)
            If value = Utilities.DEFAULT_DECIMAL Then
                _TotalOtrosPagos = Utilities.DEFAULT_DECIMAL
                TotalOtrosPagosSpecified = False
                Return
            End If
            If value < 0 Then Return
            _TotalOtrosPagos = value
            TotalOtrosPagosSpecified = True
        End Set
    End Property
    <XmlIgnore()> Public TotalOtrosPagosSpecified As Boolean = 0

    ''' <summary>
    ''' Writes -1 straight into the backing fields and bypasses the setters, so every Specified flag
    ''' stays False until a total is assigned through its property.
    ''' </summary>
    Public Sub New()
        _TotalDeducciones = -1D
        _TotalOtrosPagos = -1D
        _TotalPercepciones = -1D
    End Sub
    <XmlElement("Emisor")> Public Property EmisorNomina1_2 As EmisorNomina1_2
    <XmlElement("Receptor")> Public Property ReceptorNomina1_2 As ReceptorNomina1_2
    <XmlElement("Percepciones")> Public Property PercepcionesNomina1_2 As PercepcionesNomina1_2
    <XmlElement("Deducciones")> Public Property DeduccionesNomina1_2 As DeduccionesNomina1_2
    <XmlElement("OtrosPagos")> Public Property OtrosPagos As OtrosPagosNomina1_2
    <XmlElement("Incapacidades")> Public Property IncapacidadesNomina1_2 As IncapacidadesNomina1_2

    ''' <summary>
    ''' Serializes this instance as it stands into an indented string. The totals are not
    ''' recalculated here.
    ''' </summary>
    Public Function ObtenerXML() As String
        Dim serd As New Xml.Serialization.XmlSerializer(GetType(Nomina1_2))
        Dim wsettings As New Xml.XmlWriterSettings
        wsettings.Indent = True
        wsettings.IndentChars = ("" & vbTab)
        wsettings.NewLineChars = ("" & vbCrLf)
        wsettings.NewLineHandling = Xml.NewLineHandling.Replace
        Dim temp As IO.MemoryStream = New IO.MemoryStream
        Dim sw As IO.StreamWriter = New IO.StreamWriter(temp, System.Text.Encoding.UTF8)
        Dim xw As Xml.XmlWriter = Xml.XmlWriter.Create(sw, wsettings)
        serd.Serialize(xw, Me)
        temp.Position = 0
        Dim rd As IO.StreamReader = New IO.StreamReader(temp, System.Text.Encoding.UTF8)
        Dim ss As String = rd.ReadToEnd
        Return ss

    End Function

    ''' <summary>
    ''' Builds an instance from XML bytes whose root is a serialized Nomina1_2. XmlSerializer throws
    ''' InvalidOperationException for XML it cannot map, including an unreadable date attribute.
    ''' </summary>
    Public Shared Function CargarNominaDesdeXML(nominaBytes() As Byte) As Nomina1_2
        Dim nomi As New Nomina1_2
        Dim mstream As New IO.MemoryStream(nominaBytes)
        mstream.Position = 0
        Dim serd As New XmlSerializer(GetType(Nomina1_2))
        nomi = DirectCast(serd.Deserialize(mstream), Nomina1_2)
        '-- Limpia las contraparte ID por las que Visual Tool rellena en las colecciones de Nomina1_2
        If nomi IsNot Nothing Then
            If (nomi.PercepcionesNomina1_2 IsNot Nothing) Then
                If Not nomi.PercepcionesNomina1_2.ListaPercepciones Is Nothing Then
                    For X As Integer = 0 To nomi.PercepcionesNomina1_2.ListaPercepciones.Count - 1
                        ' IDs are not in the XML, so items are numbered by position starting at
                        ' 100: the first gets 100 and the third gets 102. Each percepción also has
                        ' LimpiarListas called on it.
                        nomi.PercepcionesNomina1_2.ListaPercepciones(X).ID = X + 100
                        nomi.PercepcionesNomina1_2.ListaPercepciones.Item(X).LimpiarListas()
                    Next
                    ' A section whose list is empty or Nothing is dropped entirely, so ObtenerXML
                    ' later writes no element for it and CalcularTotales treats it as absent.
                    If nomi.PercepcionesNomina1_2.ListaPercepciones.Count <= 0 Then nomi.PercepcionesNomina1_2 = Nothing
                Else
                    nomi.PercepcionesNomina1_2 = Nothing
                End If
            End If
            If (nomi.DeduccionesNomina1_2 IsNot Nothing) Then
                If Not nomi.DeduccionesNomina1_2.ListaDeducciones Is Nothing Then
                    For X As Integer = 0 To nomi.DeduccionesNomina1_2.ListaDeducciones.Count - 1
                        nomi.DeduccionesNomina1_2.ListaDeducciones.Item(X).ID = X + 100
                    Next
                    If nomi.DeduccionesNomina1_2.ListaDeducciones.Count <= 0 Then nomi.DeduccionesNomina1_2 = Nothing
                Else
                    nomi.DeduccionesNomina1_2 = Nothing
                End If

            End If
            If (nomi.OtrosPagos IsNot Nothing) Then
                If Not nomi.OtrosPagos.ListaOtroPago Is Nothing Then
                    For X As Integer = 0 To nomi.OtrosPagos.ListaOtroPago.Count - 1
                        nomi.OtrosPagos.ListaOtroPago.Item(X).ID = X + 100
                    Next
                    If nomi.OtrosPagos.ListaOtroPago.Count <= 0 Then nomi.OtrosPagos = Nothing
                Else
                    nomi.OtrosPagos = Nothing
                End If
            End If
            If (nomi.IncapacidadesNomina1_2 IsNot Nothing) Then
                If Not nomi.IncapacidadesNomina1_2.ListaIncapacidades Is Nothing Then
                    For X As Integer = 0 To nomi.IncapacidadesNomina1_2.ListaIncapacidades.Count - 1
                        nomi.IncapacidadesNomina1_2.ListaIncapacidades.Item(X).ID = X + 100
                    Next
                    If nomi.IncapacidadesNomina1_2.ListaIncapacidades.Count <= 0 Then nomi.IncapacidadesNomina1_2 = Nothing
                Else
                    nomi.IncapacidadesNomina1_2 = Nothing
                End If
            End If
            ' The receptor itself is kept. Only an empty SubContratacion list is set to Nothing,
            ' and a Nothing list is left as it is.
            If (nomi.ReceptorNomina1_2 IsNot Nothing) Then
                If (nomi.ReceptorNomina1_2.ListaSubContratacion IsNot Nothing) Then
                    For X As Integer = 0 To nomi.ReceptorNomina1_2.ListaSubContratacion.Count - 1
                        nomi.ReceptorNomina1_2.ListaSubContratacion.Item(X).ID = X + 100
                    Next
                    If nomi.ReceptorNomina1_2.ListaSubContratacion.Count <= 0 Then nomi.ReceptorNomina1_2.ListaSubContratacion = Nothing
                End If
            End If
        End If
        Return nomi
    End Function

End Class
