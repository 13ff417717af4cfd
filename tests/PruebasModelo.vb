Imports ELBEVEL.CuentaExpressDesk.CFDI3_3

Public Class PruebasModelo
    Public Sub Nomina_Addenda_y_SPEI_ida_y_vuelta()
        Dim nomina As New Nomina1_2 With {.TipoNomina = "O", .ReceptorNomina1_2 = New ReceptorNomina1_2 With {.CURP = "XEXX010101HNEXXXA4", .NumEmpleado = "E1"}}
        Dim leida = Nomina1_2.CargarNominaDesdeXML(Text.Encoding.UTF8.GetBytes(nomina.ObtenerXML()))
        Igual("O|XEXX010101HNEXXXA4|E1", leida.TipoNomina & "|" & leida.ReceptorNomina1_2.CURP & "|" & leida.ReceptorNomina1_2.NumEmpleado, "nómina")
        Verificar(leida.PercepcionesNomina1_2 Is Nothing, "sin percepciones")

        Dim addenda As New AddendaCFD With {.TipoDeCfdi = "Factura", .TelefonoEmisor = "3312345678", .DomicilioEmisor = New DomicilioCliente With {.Calle = "Juárez"}}
        Dim addendaLeida = AddendaCFD.CargarAddendaDesdeXML(Text.Encoding.UTF8.GetBytes(addenda.ObtenerXML()))
        Igual("Factura|3312345678|Juárez", addendaLeida.TipoDeCfdi & "|" & addendaLeida.TelefonoEmisor & "|" & addendaLeida.DomicilioEmisor.Calle, "addenda")

        Dim spei = Complemento_SPEI.CargarDesdeXML(Text.Encoding.UTF8.GetBytes("<SPEI_Tercero FechaOperacion=""2020-01-15"" Hora=""10:00:00"" ClaveSPEI=""90646"" sello=""abc"" numeroCertificado=""123"" cadenaCDA=""||cda||""/>"))
        Igual(1, spei.SPEIS.Count, "un SPEI")
        Igual(90646, spei.SPEIS(0).ClaveSPEI, "clave")
        Verificar(Complemento_SPEI.CargarDesdeXML(Text.Encoding.UTF8.GetBytes("<otro/>")) Is Nothing, "raíz equivocada")
    End Sub

    Public Sub Cadena_original_del_timbre_con_y_sin_leyenda()
        Dim timbre As New TimbreFiscalDigital11 With {.UUID = "6F9E2E4A-1B2C-4D5E-8F90-123456789ABC", .FechaTimbrado = "2020-01-15T10:05:00", .RfcProvCertif = "SAT970701NN3", .SelloCFD = "abc==", .NoCertificadoSAT = "00001000000400000000", .SelloSAT = "def"}
        Igual("||1.1|6F9E2E4A-1B2C-4D5E-8F90-123456789ABC|2020-01-15T10:05:00|SAT970701NN3|abc==|00001000000400000000||", timbre.GetOriginalString(), "sin leyenda")
        timbre.Leyenda = "Leyenda de prueba"
        Igual("||1.1|6F9E2E4A-1B2C-4D5E-8F90-123456789ABC|2020-01-15T10:05:00|SAT970701NN3|Leyenda de prueba|abc==|00001000000400000000||", timbre.GetOriginalString(), "con leyenda")
    End Sub
End Class
