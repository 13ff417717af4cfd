' Models the payroll perception, deduction, other-payment and disability sections as classes that
' XmlSerializer turns into attributes and repeated child elements. Most optional amounts follow
' one of two patterns. In the first, a Decimal starts at the sentinel Utilities.DEFAULT_DECIMAL
' and has a public Boolean XxxSpecified, which XmlSerializer reads to decide whether to write Xxx;
' the property setter keeps the value and the flag in step. In the second, a typed property is
' marked XmlIgnore and a string "Texto" companion returns Nothing for the sentinel, so the
' attribute is left out. PercepcionesNomina1_2 and DeduccionesNomina1_2 derive their header totals
' from their item lists in CalcularTotales, so that call has to come after the lists are filled
' and before serialization.
Imports System.Xml.Serialization
Imports System.Runtime.Serialization


''' <summary>
''' Root of the perceptions section. It holds three optional totals with Specified flags, two totals
''' that are always written, the list of Percepcion items, and the optional retirement and
''' separation detail elements.
''' </summary>
<SerializableAttribute()> _
Public Class PercepcionesNomina1_2

    ''' <summary>
    ''' XmlSerializer writes TotalSueldos only while this is True. The TotalSueldos setter keeps it
    ''' current, so assigning the flag by hand can show the sentinel value in the XML or hide a real
    ''' amount.
    ''' </summary>
    <XmlIgnore()> _
    Public TotalSueldosSpecified As Boolean

    ''' <summary>
    ''' Starts at the sentinel with the flag False, so a new instance leaves the attribute out until
    ''' a non-negative amount is assigned.
    ''' </summary>
    Private _TotalSueldos As Decimal = Utilities.DEFAULT_DECIMAL


    <XmlIgnore()> _
    Public TotalSeparacionIndemnizacionSpecified As Boolean
    Private _TotalSeparacionIndemnizacion As Decimal = Utilities.DEFAULT_DECIMAL

    <XmlIgnore()> _
    Public TotalJubilacionPensionRetiroSpecified As Boolean
    Private _TotalJubilacionPensionRetiro As Decimal = Utilities.DEFAULT_DECIMAL

    ''' <summary>
    ''' Has no Specified flag, so TotalGravado and TotalExento are always written, as 0 when never
    ''' set.
    ''' </summary>
    Private _TotalGravado As Decimal

    Private _TotalExento As Decimal

    ''' <summary>
    ''' Stays Nothing until a caller assigns a list. CalcularTotales does nothing while it is
    ''' Nothing.
    ''' </summary>
    Private _ListaPercepciones As List(Of Percepcion1_2)


    Private _JubilacionPensionRetiro As JubilacionPensionRetiro

    Private _SeparacionIndemnizacion As SeparacionIndemnizacion

    <XmlAttribute()> _
    Public Property TotalSueldos() As Decimal
        Get
            Return _TotalSueldos
        End Get

        Set(ByVal value As Decimal)
            ' The sentinel clears the value and hides the attribute, and any other non-negative
            ' value is stored and shown. A negative value other than the sentinel matches neither
            ' branch, so it is dropped and the previous amount and flag remain. For example, if
            ' the total is 100, setting -5 leaves 100 with Specified True.
            If value = Utilities.DEFAULT_DECIMAL Then
                _TotalSueldos = Utilities.DEFAULT_DECIMAL
                TotalSueldosSpecified = False
            ElseIf value >= 0 Then
                _TotalSueldos = value
                TotalSueldosSpecified = True
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property TotalSeparacionIndemnizacion() As Decimal
        Get
            Return _TotalSeparacionIndemnizacion
        End Get
        Set(ByVal value As Decimal)
            ' Follows the same rule as TotalSueldos: the sentinel hides the attribute, a
            ' non-negative value is stored and shown, and any other negative value is ignored.
            If value = Utilities.DEFAULT_DECIMAL Then
                _TotalSeparacionIndemnizacion = Utilities.DEFAULT_DECIMAL
                TotalSeparacionIndemnizacionSpecified = False
            ElseIf value >= 0 Then
                _TotalSeparacionIndemnizacion = value
                TotalSeparacionIndemnizacionSpecified = True
            End If
        End Set
    End Property

    <XmlAttribute()> _
    Public Property TotalJubilacionPensionRetiro() As Decimal
        Get
            Return _TotalJubilacionPensionRetiro
        End Get
        Set(ByVal value As Decimal)
            ' Follows the same sentinel, non-negative and ignore-negative rule as TotalSueldos.
            If value = Utilities.DEFAULT_DECIMAL Then
                _TotalJubilacionPensionRetiro = Utilities.DEFAULT_DECIMAL
                TotalJubilacionPensionRetiroSpecified = False
            ElseIf value >= 0 Then
                _TotalJubilacionPensionRetiro = value
                TotalJubilacionPensionRetiroSpecified = True
            End If
        End Set
    End Property

    <DataMemberAttribute(), XmlAttributeAttribute("TotalGravado")> _
    Public Property TotalGravado() As Decimal
        Get
            Return _TotalGravado
        End Get
        Set(ByVal value As Decimal)
            _TotalGravado = value
        End Set
    End Property

    <DataMemberAttribute(), XmlAttributeAttribute("TotalExento")> _
    Public Property TotalExento() As Decimal
        Get
            Return _TotalExento
        End Get
        Set(ByVal value As Decimal)
            _TotalExento = value
        End Set
    End Property


    ''' <summary>
    ''' Each list item becomes its own Percepcion element directly under this one, with no wrapper
    ''' element around the list. A Nothing list writes no Percepcion elements.
    ''' </summary>
    <XmlElement("Percepcion")> _
    Public Property ListaPercepciones() As List(Of Percepcion1_2)
        Get
            Return _ListaPercepciones
        End Get
        Set(ByVal value As List(Of Percepcion1_2))
            _ListaPercepciones = value
        End Set
    End Property


    ''' <summary>
    ''' Optional child. A Nothing reference leaves the JubilacionPensionRetiro element out of the
    ''' XML.
    ''' </summary>
    <XmlElement("JubilacionPensionRetiro")> _
    Public Property JubilacionPensionRetiro() As JubilacionPensionRetiro
        Get
            Return Me._JubilacionPensionRetiro
        End Get
        Set(ByVal value As JubilacionPensionRetiro)
            Me._JubilacionPensionRetiro = value
        End Set
    End Property


    ''' <summary>
    ''' Optional child. It is omitted when Nothing, in the same way as JubilacionPensionRetiro.
    ''' </summary>
    <XmlElement("SeparacionIndemnizacion")> _
    Public Property SeparacionIndemnizacion() As SeparacionIndemnizacion
        Get
            Return Me._SeparacionIndemnizacion
        End Get
        Set(ByVal value As SeparacionIndemnizacion)
            Me._SeparacionIndemnizacion = value
        End Set
    End Property

    ''' <summary>
    ''' Recomputes all five totals from ListaPercepciones in one pass. Every item adds to
    ''' TotalGravado and TotalExento. Its combined amount also goes to exactly one category total,
    ''' chosen by TipoPercepcion. If the list is Nothing, every total keeps whatever value it had
    ''' before the call.
    ''' </summary>
    Public Sub CalcularTotales()
        '//del anexo 20
        'c.	El atributo opcional TotalGravado: se debe registrar la suma de los atributos ImporteGravado de los conceptos registrados, 
        '           menos lo registrado en los conceptos correspondientes a los complementos PensiónRetiro o SeparaciónIndemnizacion.

        'd.	El atributo opcional TotalExento: se debe registrar la suma de los atributos ImporteExento de los conceptos registrados, 
        '           menos lo registrado en los conceptos correspondientes a los complementos PensiónRetiro o SeparaciónIndemnizacion.

        'e.	En el atributo opcional TotalSueldos se debe registrar la suma de los atributos ImporteGravado e ImporteExento de los conceptos registrados que 
        '           se hayan registrado con la clave 001 señalada en el catálogo de tipos de percepciones.

        'f.	En el atributo opcional TotalSeparacionIndemnizacion se debe registrar la suma de los atributos ImporteGravado e ImporteExento de 
        '           los conceptos registrados que se hayan registrado con la clave 022 o 023 o 025 señalada en el catálogo de tipos de percepciones.

        'g.	En el atributo opcional TotalJubilacionPensionRetiro se debe registrar la suma de los atributos ImporteGra-
        '           vado e ImporteExento de los conceptos registrados 
        '           que se hayan registrado con la clave 039 o 044 señalada en el catálogo de tipos de percepciones.

        If Not ListaPercepciones Is Nothing Then
            'realmente no es la descripcion perfecta de cada campo pero dar el total por 'conceto', por que se usara para rebajar los gravables y exentos 
            Me.TotalExento = 0
            ' The totals are zeroed before the loop because each one is built with +=. Without the
            ' reset, a second call would add onto the results of the first.
            Me.TotalGravado = 0
            Me.TotalJubilacionPensionRetiro = 0
            Me.TotalSeparacionIndemnizacion = 0
            Me.TotalSueldos = 0

            ' Each item's gravado and exento amounts go into the overall totals whatever its type.
            ' The item's gravado plus exento then goes into one of three category totals.
            For n As Integer = 0 To ListaPercepciones.Count - 1
                ' TotalExento and TotalGravado have plain setters, so a negative item amount can
                ' push them below zero during the loop. The clamps after the loop bring them back
                ' to 0.
                Me.TotalExento += ListaPercepciones.Item(n).ImporteExento
                Me.TotalGravado += ListaPercepciones.Item(n).ImporteGravado

                ' Or is VB's non-short-circuit operator, so every comparison is evaluated. A
                ' TipoPercepcion of Nothing compares equal to "" in VB string comparison, matches
                ' none of the codes, and falls to the Else branch. For example, an item of type
                ' "022" with 500 gravado and 200 exento adds 700 here.
                If ListaPercepciones.Item(n).TipoPercepcion = "022" Or ListaPercepciones.Item(n).TipoPercepcion = "023" Or ListaPercepciones.Item(n).TipoPercepcion = "025" Then
                    ' The += reads through the getter and writes through the guarded setter. A
                    ' running sum that would become negative, other than the sentinel, is not
                    ' stored, so the total keeps its previous value.
                    Me.TotalSeparacionIndemnizacion += (ListaPercepciones.Item(n).ImporteExento + ListaPercepciones.Item(n).ImporteGravado)

                ElseIf ListaPercepciones.Item(n).TipoPercepcion = "039" Or ListaPercepciones.Item(n).TipoPercepcion = "044" Then
                    ' Types "039" and "044" accumulate here. For example, an item with 0 gravado
                    ' and 300 exento adds 300.
                    Me.TotalJubilacionPensionRetiro += (ListaPercepciones.Item(n).ImporteExento + ListaPercepciones.Item(n).ImporteGravado)

                Else
                    ' Every type not matched above lands here. For example, an item of type 001
                    ' with 1000 gravado plus one of type 019 with 50 exento gives TotalSueldos
                    ' 1050.
                    Me.TotalSueldos += (ListaPercepciones.Item(n).ImporteExento + ListaPercepciones.Item(n).ImporteGravado)

                End If

            Next
            ' These two totals are always serialized, so they are clamped at zero. Worked case:
            ' items 022 (500/200), 039 (0/300) and 001 (1000/0) give TotalGravado 1500,
            ' TotalExento 500, TotalSeparacionIndemnizacion 700, TotalJubilacionPensionRetiro 300
            ' and TotalSueldos 1000.
            If Me.TotalExento < 0 Then Me.TotalExento = 0
            If Me.TotalGravado < 0 Then Me.TotalGravado = 0
            ' A category with no items, or with a non-positive sum, goes back to the sentinel.
            ' This clears its Specified flag, so the attribute is left out rather than written as
            ' 0.
            If Me.TotalSeparacionIndemnizacion <= 0 Then Me.TotalSeparacionIndemnizacion = Utilities.DEFAULT_DECIMAL
            If Me.TotalJubilacionPensionRetiro <= 0 Then Me.TotalJubilacionPensionRetiro = Utilities.DEFAULT_DECIMAL
            If Me.TotalSueldos <= 0 Then Me.TotalSueldos = Utilities.DEFAULT_DECIMAL

        End If
    End Sub

End Class


''' <summary>
''' One perception line. ID is for program use only and is not serialized. AccionesOTitulos and
''' HorasExtra are optional children.
''' </summary>
<SerializableAttribute()> _
Public Class Percepcion1_2

    Private _ID As Integer
    Private _TipoPercepcion As String

    Private _Clave As String

    Private _Concepto As String

    ''' <summary>
    ''' Defaults to 0, so an unset amount counts as 0 in CalcularTotales and is still written to the
    ''' XML.
    ''' </summary>
    Private _ImporteGravado As Decimal = 0

    Private _ImporteExento As Decimal = 0


    Private _AccionesOTitulos As AccionesOTitulos

    Private _HorasExtra As List(Of HorasExtra1_2)


    ''' <summary>
    ''' Renumbers the overtime entries from 100 upward, so the first gets 100 and the third gets
    ''' 102, and replaces an empty list with Nothing. HorasExtra1_2.ID is XmlIgnore, so these
    ''' numbers never reach the XML. A list that is already Nothing is left alone.
    ''' </summary>
    Public Sub LimpiarListas()
        If Not Me.HorasExtra Is Nothing Then
            For n As Integer = 0 To HorasExtra.Count - 1
                Me.HorasExtra.Item(n).ID = n + 100
            Next
            If Me.HorasExtra.Count <= 0 Then
                Me.HorasExtra = Nothing
            End If
        End If

    End Sub

    <XmlIgnore()> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal Value As Integer)
            Me._ID = Value
        End Set
    End Property

    <DataMemberAttribute(), XmlAttributeAttribute("TipoPercepcion")> _
    Public Property TipoPercepcion() As String
        Get
            Return Me._TipoPercepcion
        End Get
        Set(ByVal Value As String)
            Me._TipoPercepcion = Value
        End Set
    End Property
    <DataMemberAttribute(), XmlAttributeAttribute("Clave")> _
    Public Property Clave() As String
        Get
            Return Me._Clave
        End Get
        Set(ByVal Value As String)
            Me._Clave = Value
        End Set
    End Property
    <DataMemberAttribute(), XmlAttributeAttribute("Concepto")> _
    Public Property Concepto() As String
        Get
            Return Me._Concepto
        End Get
        Set(ByVal Value As String)
            Me._Concepto = Value
        End Set
    End Property
    <DataMemberAttribute(), XmlAttributeAttribute("ImporteGravado")> _
    Public Property ImporteGravado() As Decimal
        Get
            Return Me._ImporteGravado
        End Get
        Set(ByVal Value As Decimal)
            Me._ImporteGravado = Value
        End Set
    End Property
    <DataMemberAttribute(), XmlAttribute("ImporteExento")> _
    Public Property ImporteExento() As Decimal
        Get
            Return Me._ImporteExento
        End Get
        Set(ByVal Value As Decimal)
            Me._ImporteExento = Value
        End Set
    End Property


    <XmlElement("AccionesOTitulos")> _
    Public Property AccionesOTitulos() As AccionesOTitulos
        Get
            Return Me._AccionesOTitulos
        End Get
        Set(ByVal value As AccionesOTitulos)
            Me._AccionesOTitulos = value
        End Set
    End Property


    ''' <summary>
    ''' Each HorasExtra1_2 becomes a repeated HorasExtra child element of the Percepcion element.
    ''' The Qualified form makes each of these elements namespace-qualified.
    ''' </summary>
    <XmlElement(ElementName:="HorasExtra", Form:=System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property HorasExtra() As List(Of HorasExtra1_2)
        Get
            Return Me._HorasExtra
        End Get
        Set(ByVal value As List(Of HorasExtra1_2))
            Me._HorasExtra = value
        End Set
    End Property

End Class


''' <summary>
''' Holds two attributes kept as strings. Whatever text is assigned is written unchanged, and
''' Nothing omits that attribute.
''' </summary>
<SerializableAttribute()> _
Public Class AccionesOTitulos
    Private _ValorMercado As String

    Private _PrecioAlOtorgarse As String

    <XmlAttribute()> _
    Public Property ValorMercado() As String
        Get
            Return Me._ValorMercado
        End Get
        Set(ByVal Value As String)
            Me._ValorMercado = Value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property PrecioAlOtorgarse() As String
        Get
            Return Me._PrecioAlOtorgarse
        End Get
        Set(ByVal Value As String)
            Me._PrecioAlOtorgarse = Value
        End Set
    End Property
End Class


''' <summary>
''' One overtime entry. The integer and decimal values live in XmlIgnore properties, and their Texto
''' companions carry the actual XML attributes.
''' </summary>
<SerializableAttribute()> _
Public Class HorasExtra1_2

    Private _ID As Integer
    Private _Dias As Integer

    Private _TipoHoras As String

    Private _HorasExtra As Integer
    Private _HorasExtraTexto As String


    Private _ImportePagado As Decimal
    Private _ImportePagadoTexto As String

    <XmlIgnore()> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal Value As Integer)
            Me._ID = Value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property Dias() As Integer
        Get
            Return Me._Dias
        End Get
        Set(ByVal Value As Integer)
            Me._Dias = Value
        End Set
    End Property

    <DataMemberAttribute(), XmlAttributeAttribute("TipoHoras")> _
    Public Property TipoHoras() As String
        Get
            Return Me._TipoHoras
        End Get
        Set(ByVal Value As String)
            Me._TipoHoras = Value
        End Set
    End Property

    ''' <summary>
    ''' Not serialized directly; HorasExtraTexto supplies the HorasExtra attribute.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasExtra() As Integer
        Get
            Return Me._HorasExtra
        End Get
        Set(ByVal Value As Integer)
            Me._HorasExtra = Value
        End Set
    End Property
    ''' <summary>
    ''' Returning Nothing for -1 makes XmlSerializer leave the attribute out.
    ''' </summary>
    <DataMemberAttribute(), XmlAttribute("HorasExtra")> _
    Public Property HorasExtraTexto() As String
        Get
            If HorasExtra = Utilities.DEFAULT_INTEGER Then Return Nothing
            Return String.Format("{0}", HorasExtra)
        End Get
        Set(ByVal Value As String)
            Dim i As Integer = 0

            ' The value is reset before parsing, so an unparseable or Nothing input leaves 0
            ' instead of a stale count. A failed parse yields 0, not the sentinel.
            ' Integer.TryParse here uses the current culture. For example, "3" gives 3, while
            ' "3.5" fails and gives 0.
            HorasExtra = 0
            If Integer.TryParse(Value, i) Then HorasExtra = i

        End Set
    End Property

    <XmlIgnore()> _
    Public Property ImportePagado() As Decimal
        Get
            Return Me._ImportePagado
        End Get
        Set(ByVal Value As Decimal)
            Me._ImportePagado = Value
        End Set
    End Property

    <DataMemberAttribute(), XmlAttribute("ImportePagado")> _
    Public Property ImportePagadoTexto() As String
        Get
            ' String.Format and Decimal.TryParse both use the invariant culture, so the decimal
            ' separator is always a point, whatever the machine's regional settings.
            If Me.ImportePagado = Utilities.DEFAULT_DECIMAL Then Return Nothing
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}", Me.ImportePagado)
        End Get
        Set(ByVal Value As String)
            Dim d As Decimal = 0

            ' Uses the same reset-then-parse rule as HorasExtraTexto. NumberStyles.Number accepts
            ' a sign, surrounding spaces, a decimal point and thousands separators, so "1,234.50"
            ' parses to 1234.50. Text that fails to parse leaves 0.
            ImportePagado = 0
            If Decimal.TryParse(Value, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then ImportePagado = d

        End Set
    End Property

End Class

''' <summary>
''' Retirement detail. TotalUnaExhibicion, TotalParcialidad and MontoDiario use the Specified
''' pattern, while the two income amounts are written through Texto properties.
''' </summary>
<SerializableAttribute()> _
Public Class JubilacionPensionRetiro
    <XmlIgnore()> _
    Public TotalUnaExhibicionSpecified As Boolean

    Private _TotalUnaExhibicion As Decimal

    <XmlIgnore()> _
    Public TotalParcialidadSpecified As Boolean

    Private _TotalParcialidad As Decimal

    <XmlIgnore()> _
    Public MontoDiarioSpecified As Boolean

    Private _MontoDiario As Decimal

    ''' <summary>
    ''' Unlike the three totals, the constructor does not set this field or _IngresoNoAcumulable to
    ''' the sentinel, so both start at 0.
    ''' </summary>
    Private _IngresoAcumulable As Decimal

    ''' <summary>
    ''' Writes IngresoAcumulable in the invariant culture, so the decimal separator is always a
    ''' point, and returns Nothing for the sentinel so the attribute is left out.
    ''' </summary>
    <DataMemberAttribute(), XmlAttributeAttribute("IngresoAcumulable")> _
    Public Property IngresoAcumulableTexto() As String
        Get
            If Me.IngresoAcumulable = Utilities.DEFAULT_DECIMAL Then Return Nothing
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}", Me.IngresoAcumulable)
        End Get
        Set(ByVal Value As String)
            Dim d As Decimal = 0
            ' Reset to 0 first, so unparseable text leaves 0 rather than the previous amount.
            IngresoAcumulable = 0
            If Decimal.TryParse(Value, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then IngresoAcumulable = d

        End Set
    End Property

    <XmlIgnore()> _
    Public Property IngresoAcumulable() As Decimal
        Get
            Return Me._IngresoAcumulable
        End Get
        Set(ByVal value As Decimal)
            Me._IngresoAcumulable = value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IngresoNoAcumulable() As Decimal
        Get
            Return Me._IngresoNoAcumulable
        End Get
        Set(ByVal value As Decimal)
            Me._IngresoNoAcumulable = value
        End Set
    End Property
    Private _IngresoNoAcumulable As Decimal

    Private _IngresoAcumulableTexto As String

    <DataMemberAttribute(), XmlAttribute("IngresoNoAcumulable")> _
    Public Property IngresoNoAcumulableTexto() As String
        Get
            If Me.IngresoNoAcumulable = Utilities.DEFAULT_DECIMAL Then Return Nothing
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}", Me.IngresoNoAcumulable)
        End Get
        Set(ByVal Value As String)
            Dim d As Decimal = 0
            IngresoNoAcumulable = 0
            If Decimal.TryParse(Value, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then IngresoNoAcumulable = d

        End Set
    End Property

    Private _IngresoNoAcumulableTexto As String

    ''' <summary>
    ''' Sets the three optional amounts to the sentinel through their fields, bypassing the setters.
    ''' Their Specified flags stay False, so a fresh instance writes none of those three attributes.
    ''' </summary>
    Public Sub New()

        Me.TotalUnaExhibicionSpecified = False
        Me._TotalUnaExhibicion = Utilities.DEFAULT_DECIMAL
        Me._TotalParcialidad = Utilities.DEFAULT_DECIMAL
        Me._MontoDiario = Utilities.DEFAULT_DECIMAL

    End Sub

    <XmlAttributeAttribute()> _
    Public Property TotalUnaExhibicion() As Decimal
        Get
            Return Me._TotalUnaExhibicion
        End Get
        Set(ByVal value As Decimal)

            ' The sentinel hides the attribute, a non-negative value is stored and shown, and any
            ' other negative value is ignored, leaving the previous value and flag.
            If value = Utilities.DEFAULT_DECIMAL Then
                Me._TotalUnaExhibicion = Utilities.DEFAULT_DECIMAL
                TotalUnaExhibicionSpecified = False
            ElseIf value >= 0 Then
                Me._TotalUnaExhibicion = value
                TotalUnaExhibicionSpecified = True
            End If
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property TotalParcialidad() As Decimal
        Get
            Return Me._TotalParcialidad
        End Get
        Set(ByVal value As Decimal)
            ' Follows the same rule as TotalUnaExhibicion.
            If value = Utilities.DEFAULT_DECIMAL Then
                Me._TotalParcialidad = Utilities.DEFAULT_DECIMAL
                TotalParcialidadSpecified = False
            ElseIf value >= 0 Then
                Me._TotalParcialidad = value
                TotalParcialidadSpecified = True
            End If
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property MontoDiario() As Decimal
        Get
            Return Me._MontoDiario
        End Get
        Set(ByVal value As Decimal)
            ' Follows the same rule as TotalUnaExhibicion.
            If value = Utilities.DEFAULT_DECIMAL Then
                Me._MontoDiario = Utilities.DEFAULT_DECIMAL
                MontoDiarioSpecified = False
            ElseIf value >= 0 Then
                Me._MontoDiario = value
                MontoDiarioSpecified = True
            End If
        End Set
    End Property

End Class

''' <summary>
''' Separation detail. TotalPagado is a raw string, while the years of service and the three amounts
''' are typed properties written through Texto companions.
''' </summary>
<SerializableAttribute()> _
Public Class SeparacionIndemnizacion
    Private _TotalPagado As String


    Private _NumAñosServicio As Integer

    Private _NumAñosServicioTexto As String

    Private _UltimoSueldoMensOrd As Decimal

    ''' <summary>
    ''' The attribute name UltimoSueldoMensOrd is given explicitly and differs from this property's
    ''' name. The XML uses UltimoSueldoMensOrd, while code uses UltimSueldoMensOrdTexto.
    ''' </summary>
    <DataMemberAttribute(), XmlAttribute("UltimoSueldoMensOrd")> _
    Public Property UltimSueldoMensOrdTexto() As String
        Get
            If Me.UltimoSueldoMensOrd = Utilities.DEFAULT_DECIMAL Then Return Nothing
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}", Me.UltimoSueldoMensOrd)
        End Get
        Set(ByVal Value As String)
            Dim d As Decimal = 0
            ' Reset to 0 before parsing in the invariant culture, so text that fails to parse
            ' leaves 0.
            UltimoSueldoMensOrd = 0
            If Decimal.TryParse(Value, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then UltimoSueldoMensOrd = d

        End Set
    End Property

    <XmlIgnore()> _
    Public Property UltimoSueldoMensOrd() As Decimal
        Get
            Return Me._UltimoSueldoMensOrd
        End Get
        Set(ByVal value As Decimal)
            Me._UltimoSueldoMensOrd = value
        End Set
    End Property

    Private _UltimoSueldoMensOrdTexto As String

    <XmlIgnore()> _
    Public Property IngresoAcumulable() As Decimal
        Get
            Return Me._IngresoAcumulable
        End Get
        Set(ByVal value As Decimal)
            Me._IngresoAcumulable = value
        End Set
    End Property

    Private _IngresoAcumulable As Decimal

    <DataMemberAttribute(), XmlAttribute("IngresoAcumulable")> _
    Public Property IngresoAcumulableTexto() As String
        Get
            If Me.IngresoAcumulable = Utilities.DEFAULT_DECIMAL Then Return Nothing
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}", Me.IngresoAcumulable)
        End Get
        Set(ByVal Value As String)
            Dim d As Decimal = 0
            IngresoAcumulable = 0
            If Decimal.TryParse(Value, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then IngresoAcumulable = d

        End Set
    End Property

    Private _IngresoAcumulableTexto As String

    <XmlIgnore()> _
    Public Property IngresoNoAcumulable() As Decimal
        Get
            Return Me._IngresoNoAcumulable
        End Get
        Set(ByVal value As Decimal)
            Me._IngresoNoAcumulable = value
        End Set
    End Property

    Private _IngresoNoAcumulable As Decimal

    <DataMemberAttribute(), XmlAttribute("IngresoNoAcumulable")> _
    Public Property IngresoNoAcumulableTexto() As String
        Get
            If Me.IngresoNoAcumulable = Utilities.DEFAULT_DECIMAL Then Return Nothing
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}", Me.IngresoNoAcumulable)
        End Get
        Set(ByVal Value As String)
            Dim d As Decimal = 0
            IngresoNoAcumulable = 0
            If Decimal.TryParse(Value, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then IngresoNoAcumulable = d

        End Set
    End Property

    Private _IngresoNoAcumulableTexto As String

    ''' <summary>
    ''' Written exactly as assigned, with no number formatting. Nothing omits the attribute.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property TotalPagado() As String
        Get
            Return Me._TotalPagado
        End Get
        Set(ByVal Value As String)
            Me._TotalPagado = Value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumAñosServicio() As Integer
        Get
            Return Me._NumAñosServicio
        End Get
        Set(ByVal value As Integer)
            Me._NumAñosServicio = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing for the integer sentinel. The setter parses with the current culture, and a
    ''' failed parse leaves 0.
    ''' </summary>
    <DataMemberAttribute(), XmlAttribute("NumAñosServicio")> _
    Public Property NumAñosServicioTexto() As String
        Get
            If Me.NumAñosServicio = Utilities.DEFAULT_INTEGER Then Return Nothing
            Return String.Format("{0}", Me.NumAñosServicio)
        End Get
        Set(ByVal Value As String)
            Dim i As Integer = 0
            NumAñosServicio = 0
            If Integer.TryParse(Value, i) Then NumAñosServicio = i

        End Set
    End Property

End Class
''' <summary>
''' Deductions section. It holds two optional totals with Specified flags and the Deduccion list. ID
''' is a public field marked XmlIgnore, so it is never serialized.
''' </summary>
<SerializableAttribute()> _
Public Class DeduccionesNomina1_2

    <XmlIgnore()> _
    Public ID As Integer = 0

    <XmlIgnore()> _
    Public TotalOtrasDeduccionesSpecified As Boolean = False

    ''' <summary>
    ''' Starts at the sentinel with the flag False, so the attribute is omitted until
    ''' CalcularTotales or a caller sets a non-negative amount.
    ''' </summary>
    Private _TotalOtrasDeducciones As Decimal = Utilities.DEFAULT_DECIMAL

    <XmlIgnore()> _
    Public TotalImpuestosRetenidosSpecified As Boolean = False

    Private _TotalImpuestosRetenidos As Decimal = Utilities.DEFAULT_DECIMAL

    Private _ListaDeducciones As List(Of DeduccionNomina1_2)

    <XmlAttributeAttribute()> _
    Public Property TotalOtrasDeducciones() As Decimal
        Get
            Return Me._TotalOtrasDeducciones
        End Get
        Set(ByVal value As Decimal)
            ' Follows the same rule as the perception totals: the sentinel hides the attribute, a
            ' non-negative value shows it, and any other negative value is ignored.
            If value = Utilities.DEFAULT_DECIMAL Then
                Me._TotalOtrasDeducciones = Utilities.DEFAULT_DECIMAL
                TotalOtrasDeduccionesSpecified = False
            ElseIf value >= 0 Then
                Me._TotalOtrasDeducciones = value
                TotalOtrasDeduccionesSpecified = True
            End If

        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property TotalImpuestosRetenidos() As Decimal
        Get
            Return Me._TotalImpuestosRetenidos
        End Get
        Set(ByVal value As Decimal)

            If value = Utilities.DEFAULT_DECIMAL Then
                Me._TotalImpuestosRetenidos = Utilities.DEFAULT_DECIMAL
                TotalImpuestosRetenidosSpecified = False
            ElseIf value >= 0 Then
                Me._TotalImpuestosRetenidos = value
                TotalImpuestosRetenidosSpecified = True
            End If

        End Set
    End Property
    ''' <summary>
    ''' Each DeduccionNomina1_2 becomes its own namespace-qualified Deduccion element, with no
    ''' wrapper element around the list.
    ''' </summary>
    <XmlElement(ElementName:="Deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property ListaDeducciones() As List(Of DeduccionNomina1_2)
        Get
            Return Me._ListaDeducciones
        End Get
        Set(ByVal value As List(Of DeduccionNomina1_2))
            Me._ListaDeducciones = value
        End Set
    End Property
    ''' <summary>
    ''' Splits ListaDeducciones by type. "002" goes to TotalImpuestosRetenidos, and every other
    ''' type, including Nothing, goes to TotalOtrasDeducciones. For example, items 002 = 150, 001 =
    ''' 80 and 004 = 20 give 150 retained and 100 other. A Nothing list leaves both totals
    ''' unchanged.
    ''' </summary>
    Public Sub CalcularTotales()
        'calculos para los totales 
        If Not Me.ListaDeducciones Is Nothing Then
            ' Zeroed first so repeated calls do not accumulate. The += below goes through the
            ' guarded setters, so a running sum that would become negative is not stored.
            Me.TotalImpuestosRetenidos = 0
            Me.TotalOtrasDeducciones = 0
            For n As Integer = 0 To Me.ListaDeducciones.Count - 1
                If Me.ListaDeducciones.Item(n).TipoDeduccion = "002" Then
                    Me.TotalImpuestosRetenidos += Me.ListaDeducciones.Item(n).Importe
                Else
                    Me.TotalOtrasDeducciones += Me.ListaDeducciones.Item(n).Importe
                End If
            Next
            ' Totals that end at zero or below revert to the sentinel, which clears Specified so
            ' those attributes are omitted.
            If Me.TotalImpuestosRetenidos <= 0 Then Me.TotalImpuestosRetenidos = Utilities.DEFAULT_DECIMAL
            If Me.TotalOtrasDeducciones <= 0 Then Me.TotalOtrasDeducciones = Utilities.DEFAULT_DECIMAL


        End If
    End Sub

End Class

<SerializableAttribute()> _
Public Class DeduccionNomina1_2
    Private _ID As Integer

    Private _TipoDeduccion As String

    Private _Clave As String

    Private _Concepto As String

    ''' <summary>
    ''' Has no sentinel handling, so Importe is always written, as 0 when never set.
    ''' </summary>
    Private _Importe As Decimal

    <XmlIgnore()> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            Me._ID = value
        End Set
    End Property
    <DataMemberAttribute(), XmlAttributeAttribute("TipoDeduccion")> _
    Public Property TipoDeduccion() As String
        Get
            Return Me._TipoDeduccion
        End Get
        Set(ByVal value As String)
            Me._TipoDeduccion = value
        End Set
    End Property
    <DataMemberAttribute(), XmlAttributeAttribute("Clave")> _
    Public Property Clave() As String
        Get
            Return Me._Clave
        End Get
        Set(ByVal value As String)
            Me._Clave = value
        End Set
    End Property

    <DataMemberAttribute(), XmlAttributeAttribute("Concepto")> _
    Public Property Concepto() As String
        Get
            Return Me._Concepto
        End Get
        Set(ByVal value As String)
            Me._Concepto = value
        End Set
    End Property


    <DataMemberAttribute(), XmlAttributeAttribute("Importe")> _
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
''' Wrapper for the other-payment items. Each item is serialized as a namespace-qualified OtroPago
''' element with no intermediate list element.
''' </summary>
<SerializableAttribute()> _
Public Class OtrosPagosNomina1_2

    Private _ListaOtroPago As List(Of OtroPagoNomina1_2)

    <XmlElement(ElementName:="OtroPago", Form:=System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property ListaOtroPago() As List(Of OtroPagoNomina1_2)
        Get
            Return Me._ListaOtroPago
        End Get
        Set(ByVal value As List(Of OtroPagoNomina1_2))
            Me._ListaOtroPago = value
        End Set
    End Property
End Class

''' <summary>
''' One other-payment line. Importe has no Specified flag, so it is always written. SubsidioAlEmpleo
''' and CompensacionSaldosAFavor are optional children that are omitted when Nothing.
''' </summary>
<SerializableAttribute()> _
Public Class OtroPagoNomina1_2
    Private _ID As Integer
    Private _TipoOtroPago As String

    Private _Clave As String

    Private _Concepto As String

    Private _Importe As Decimal

    Private _SubsidioAlEmpleo As SubsidioAlEmpleo

    Private _CompensacionSaldosAFavor As CompensacionSaldosAFavor

    <XmlIgnore()> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            Me._ID = value
        End Set
    End Property

    <DataMemberAttribute(), XmlAttributeAttribute("TipoOtroPago")> _
    Public Property TipoOtroPago() As String
        Get
            Return Me._TipoOtroPago
        End Get
        Set(ByVal value As String)
            Me._TipoOtroPago = value
        End Set
    End Property


    <DataMemberAttribute(), XmlAttributeAttribute("Clave")> _
    Public Property Clave() As String
        Get
            Return Me._Clave
        End Get
        Set(ByVal value As String)
            Me._Clave = value
        End Set
    End Property

    <DataMemberAttribute(), XmlAttributeAttribute("Concepto")> _
    Public Property Concepto() As String
        Get
            Return Me._Concepto
        End Get
        Set(ByVal value As String)
            Me._Concepto = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property Importe() As Decimal
        Get
            Return Me._Importe
        End Get
        Set(ByVal value As Decimal)
            Me._Importe = value
        End Set
    End Property

    <XmlElement("SubsidioAlEmpleo")> _
    Public Property SubsidioAlEmpleo() As SubsidioAlEmpleo
        Get
            Return Me._SubsidioAlEmpleo
        End Get
        Set(ByVal value As SubsidioAlEmpleo)
            Me._SubsidioAlEmpleo = value
        End Set
    End Property

    <XmlElement("CompensacionSaldosAFavor")> _
    Public Property CompensacionSaldosAFavor() As CompensacionSaldosAFavor
        Get
            Return Me._CompensacionSaldosAFavor
        End Get
        Set(ByVal value As CompensacionSaldosAFavor)
            Me._CompensacionSaldosAFavor = value
        End Set
    End Property

End Class
''' <summary>
''' Holds a single SubsidioCausado attribute, which is always written and is 0 when unset.
''' </summary>
<SerializableAttribute()> _
Public Class SubsidioAlEmpleo
    Private _SubsidioCausado As Decimal

    <DataMemberAttribute(), XmlAttributeAttribute("SubsidioCausado")> _
    Public Property SubsidioCausado() As Decimal
        Get
            Return Me._SubsidioCausado
        End Get
        Set(ByVal value As Decimal)
            Me._SubsidioCausado = value
        End Set
    End Property

End Class
''' <summary>
''' Holds three attributes that are all written unconditionally. Año is a Short, so it cannot hold
''' values above 32767.
''' </summary>
<SerializableAttribute()> _
Public Class CompensacionSaldosAFavor
    Private _SaldoAFavor As Decimal

    Private _Año As Short

    Private _RemanenteSalFav As Decimal

    <XmlAttributeAttribute()> _
    Public Property SaldoAFavor() As Decimal
        Get
            Return Me._SaldoAFavor
        End Get
        Set(ByVal value As Decimal)
            Me._SaldoAFavor = value

        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property Año() As Short
        Get
            Return Me._Año
        End Get
        Set(ByVal value As Short)
            Me._Año = value
        End Set
    End Property
    <XmlAttributeAttribute()> _
    Public Property RemanenteSalFav() As Decimal
        Get
            Return Me._RemanenteSalFav
        End Get
        Set(ByVal value As Decimal)
            Me._RemanenteSalFav = value
        End Set
    End Property
End Class

''' <summary>
''' Wrapper whose list items are each written as an Incapacidad element directly beneath it.
''' </summary>
<SerializableAttribute()> _
Public Class IncapacidadesNomina1_2

    Private _ListaIncapadidades As List(Of IncapacidadNomina1_2)

    <XmlElement("Incapacidad")> _
    Public Property ListaIncapacidades() As List(Of IncapacidadNomina1_2)
        Get
            Return Me._ListaIncapadidades
        End Get
        Set(ByVal value As List(Of IncapacidadNomina1_2))
            Me._ListaIncapadidades = value
        End Set
    End Property

End Class
''' <summary>
''' One disability entry. The day count is written through DiasIncapacidadTexto, and
''' ImporteMonetario uses the Specified pattern.
''' </summary>
<SerializableAttribute()> _
Public Class IncapacidadNomina1_2
    Private _ID As Integer

    Private _DiasIncapacidad As Integer
    Private _DiasIncapacidadTexto As String

    Private _TipoIncapacidad As String

    <XmlIgnore()> _
    Public ImporteMonetarioSpecified As Boolean

    ''' <summary>
    ''' Starts at the sentinel with ImporteMonetarioSpecified False, so the amount is omitted until
    ''' a non-negative value is assigned.
    ''' </summary>
    Private _ImporteMonetario As Decimal = Utilities.DEFAULT_DECIMAL


    <XmlIgnore()> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal Value As Integer)
            Me._ID = Value
        End Set
    End Property


    <XmlIgnore()> _
    Public Property DiasIncapacidad() As Integer
        Get
            Return Me._DiasIncapacidad
        End Get
        Set(ByVal Value As Integer)
            Me._DiasIncapacidad = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns Nothing for the integer sentinel so the attribute is dropped. Parsing uses the
    ''' current culture, and a failed parse leaves 0.
    ''' </summary>
    <DataMemberAttribute(), XmlAttribute("DiasIncapacidad")> _
    Public Property DiasIncapacidadTexto() As String
        Get
            If Me.DiasIncapacidad = Utilities.DEFAULT_INTEGER Then Return Nothing
            Return String.Format("{0}", Me.DiasIncapacidad)
        End Get
        Set(ByVal Value As String)
            Dim i As Integer = 0
            DiasIncapacidad = 0
            If Integer.TryParse(Value, i) Then DiasIncapacidad = i

        End Set
    End Property

    <DataMemberAttribute(), XmlAttributeAttribute("TipoIncapacidad")> _
    Public Property TipoIncapacidad() As String
        Get
            Return Me._TipoIncapacidad
        End Get
        Set(ByVal Value As String)
            Me._TipoIncapacidad = Value
        End Set
    End Property


    <XmlAttributeAttribute()> _
    Public Property ImporteMonetario() As Decimal
        Get
            Return Me._ImporteMonetario
        End Get
        Set(ByVal value As Decimal)
            ' The sentinel hides the attribute, a non-negative value shows it, and any other
            ' negative value is ignored, keeping the previous amount.
            If value = Utilities.DEFAULT_DECIMAL Then
                Me._ImporteMonetario = Utilities.DEFAULT_DECIMAL
                ImporteMonetarioSpecified = False
            ElseIf value >= 0 Then
                Me._ImporteMonetario = value
                ImporteMonetarioSpecified = True
            End If
        End Set
    End Property
End Class
