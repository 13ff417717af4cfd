Imports ELBEVEL.CuentaExpressDesk.CFDI3_3

Public Class PruebasModelo
    Public Sub Nomina_Addenda_y_SPEI_ida_y_vuelta()
        Dim nomina As New Nomina1_2 With {.TipoNomina = "O", .ReceptorNomina1_2 = New ReceptorNomina1_2 With {.CURP = "XEXX010101HNEXXXA4", .NumEmpleado = "E1"}}
        ' Each model is written with ObtenerXML, encoded as UTF-8 and read back. Parts never set,
        ' such as the percepciones, come back as Nothing.
        Dim leida = Nomina1_2.CargarNominaDesdeXML(Text.Encoding.UTF8.GetBytes(nomina.ObtenerXML()))
        Igual("O|XEXX010101HNEXXXA4|E1", leida.TipoNomina & "|" & leida.ReceptorNomina1_2.CURP & "|" & leida.ReceptorNomina1_2.NumEmpleado, "nómina")
        Verificar(leida.PercepcionesNomina1_2 Is Nothing, "sin percepciones")

        Dim addenda As New AddendaCFD With {.TipoDeCfdi = "Factura", .TelefonoEmisor = "3312345678", .DomicilioEmisor = New DomicilioCliente With {.Calle = "Juárez"}}
        Dim addendaLeida = AddendaCFD.CargarAddendaDesdeXML(Text.Encoding.UTF8.GetBytes(addenda.ObtenerXML()))
        Igual("Factura|3312345678|Juárez", addendaLeida.TipoDeCfdi & "|" & addendaLeida.TelefonoEmisor & "|" & addendaLeida.DomicilioEmisor.Calle, "addenda")

        ' Only an SPEI_Tercero root is read, and its ClaveSPEI comes back as the number 90646. A
        ' different root makes CargarDesdeXML return Nothing.
        Dim spei = Complemento_SPEI.CargarDesdeXML(Text.Encoding.UTF8.GetBytes("<SPEI_Tercero FechaOperacion=""2020-01-15"" Hora=""10:00:00"" ClaveSPEI=""90646"" sello=""abc"" numeroCertificado=""123"" cadenaCDA=""||cda||""/>"))
        Igual(1, spei.SPEIS.Count, "un SPEI")
        Igual(90646, spei.SPEIS(0).ClaveSPEI, "clave")
        Verificar(Complemento_SPEI.CargarDesdeXML(Text.Encoding.UTF8.GetBytes("<otro/>")) Is Nothing, "raíz equivocada")
    End Sub

    Public Sub Cadena_original_del_timbre_con_y_sin_leyenda()
        Dim timbre As New TimbreFiscalDigital11 With {.UUID = "6F9E2E4A-1B2C-4D5E-8F90-123456789ABC", .FechaTimbrado = "2020-01-15T10:05:00", .RfcProvCertif = "SAT970701NN3", .SelloCFD = "abc==", .NoCertificadoSAT = "00001000000400000000", .SelloSAT = "def"}
        ' The original string is "||1.1" followed by UUID, FechaTimbrado, RfcProvCertif, SelloCFD
        ' and NoCertificadoSAT, closed by "||". SelloSAT is left out.
        Igual("||1.1|6F9E2E4A-1B2C-4D5E-8F90-123456789ABC|2020-01-15T10:05:00|SAT970701NN3|abc==|00001000000400000000||", timbre.GetOriginalString(), "sin leyenda")
        timbre.Leyenda = "Leyenda de prueba"
        ' When Leyenda is set, it goes between RfcProvCertif and SelloCFD.
        Igual("||1.1|6F9E2E4A-1B2C-4D5E-8F90-123456789ABC|2020-01-15T10:05:00|SAT970701NN3|Leyenda de prueba|abc==|00001000000400000000||", timbre.GetOriginalString(), "con leyenda")
    End Sub

    Public Sub Percepcion_solo_gravada_deja_el_exento_en_cero()
        ' Only ImporteGravado 800 is set. CalcularTotales must give TotalSueldos 800 and write the
        ' exempt amounts as 0 instead of leaving them out.
        Dim percepcion As New Percepcion1_2 With {.TipoPercepcion = "001", .Clave = "S1", .Concepto = "Sueldo", .ImporteGravado = 800}
        Dim nomina As New Nomina1_2 With {.TipoNomina = "O", .PercepcionesNomina1_2 = New PercepcionesNomina1_2 With {.ListaPercepciones = New List(Of Percepcion1_2) From {percepcion}}}
        nomina.CalcularTotales()
        Dim xml = nomina.ObtenerXML()
        Verificar(xml.Contains("TotalSueldos=""800""") AndAlso xml.Contains("TotalExento=""0""") AndAlso xml.Contains("ImporteExento=""0"""), xml)
    End Sub

    Public Sub Importes_de_pagos_y_fecha_de_vales_no_dependen_de_la_cultura()
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE uses a comma as its decimal separator, so "16.50" must still read as 16.5 and be
        ' written back as "16.50" for parsing and writing to be culture-independent.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim serializador As New Xml.Serialization.XmlSerializer(GetType(PagosPagoImpuestos))
            Dim impuestos = CType(serializador.Deserialize(New StringReader("<PagosPagoImpuestos TotalImpuestosTrasladados=""16.50""><Traslados><Traslado Impuesto=""002"" Importe=""16.50""/></Traslados></PagosPagoImpuestos>")), PagosPagoImpuestos)
            Igual(16.5D, CDec(impuestos.TotalImpuestosTrasladados), "total trasladado")
            Igual(16.5D, CDec(impuestos.Traslados(0).Importe), "importe trasladado")
            Dim escrito As New StringWriter
            serializador.Serialize(escrito, impuestos)
            Verificar(escrito.ToString().Contains("TotalImpuestosTrasladados=""16.50""") AndAlso escrito.ToString().Contains("Importe=""16.50"""), escrito.ToString())

            Dim vale As New ConceptoVales With {.identificador = "V1"}
            Dim escritoVale As New StringWriter
            Dim serializadorVale As New Xml.Serialization.XmlSerializer(GetType(ConceptoVales))
            serializadorVale.Serialize(escritoVale, vale)
            ' A voucher with no date must still serialise.
            Verificar(escritoVale.ToString().Contains("identificador=""V1"""), "vale sin fecha")
            ' The 250 milliseconds must survive a later culture change when fecha is read back.
            vale.fecha = New Date(2020, 1, 15, 10, 0, 0, 250)
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Igual(New Date(2020, 1, 15, 10, 0, 0, 250), vale.fecha, "fecha del vale")
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    Public Sub Parte_de_terceros_escribe_valor_unitario_e_importe()
        ' Both valorUnitario and importe must appear as attributes, here as 10 and 20 without
        ' decimals.
        Dim parte As New PorCuentadeTercerosParte With {.cantidad = 2, .descripcion = "Pieza", .valorUnitario = 10, .importe = 20}
        Dim escrito As New StringWriter
        Dim serializador As New Xml.Serialization.XmlSerializer(GetType(PorCuentadeTercerosParte))
        serializador.Serialize(escrito, parte)
        Verificar(escrito.ToString().Contains("valorUnitario=""10""") AndAlso escrito.ToString().Contains("importe=""20"""), escrito.ToString())
    End Sub

    Public Sub Patrones_validan_el_texto_completo()
        ' Regex.IsMatch also accepts a match inside longer text, so the cases with extra text
        ' before or after check that each pattern covers the whole string.
        Dim valido = Function(texto As String, patron As String) Text.RegularExpressions.Regex.IsMatch(texto, patron)
        Verificar(valido("6F9E2E4A-1B2C-4D5E-8F90-123456789ABC", Utilities.REGEX_ID_DOCUMENTO) AndAlso valido("123-45-123456789", Utilities.REGEX_ID_DOCUMENTO), "id de documento válido")
        Verificar(Not valido("6F9E2E4A-1B2C-4D5E-8F90-123456789ABC-extra", Utilities.REGEX_ID_DOCUMENTO) AndAlso Not valido("x123-45-123456789", Utilities.REGEX_ID_DOCUMENTO), "id de documento con texto de más")
        Verificar(valido("P52W", Utilities.REGEX_ANTIGUEDAD) AndAlso valido("P1Y2M3D", Utilities.REGEX_ANTIGUEDAD), "antigüedad válida")
        Verificar(Not valido("P52W días", Utilities.REGEX_ANTIGUEDAD) AndAlso Not valido("xP3D", Utilities.REGEX_ANTIGUEDAD), "antigüedad con texto de más")
        Verificar(valido("12.50", Utilities.REGEX_IMPORTE) AndAlso valido("12.50", Utilities.REGEX_IMPORTE_MXN), "importe válido")
        ' A comma or a letter in place of the decimal point must be rejected by both amount
        ' patterns.
        Verificar(Not valido("12,50", Utilities.REGEX_IMPORTE) AndAlso Not valido("12a50", Utilities.REGEX_IMPORTE) AndAlso Not valido("12,50", Utilities.REGEX_IMPORTE_MXN), "importe sin punto decimal")
    End Sub
End Class
