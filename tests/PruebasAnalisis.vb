Imports ELBEVEL.CuentaExpressDesk.CFDI3_3
Imports ICSharpCode.SharpZipLib.Zip

Public Class PruebasAnalisis
    ''' <summary>
    ''' Catalogo picks the entry whose name matches exactly, decodes it as UTF-8 and splits on CRLF.
    ''' Row 0 is the header, so n data rows give Length n+1, and First throws if no entry has that
    ''' name.
    ''' </summary>
    Public Shared Function Catalogo(f As frmMain, nombre As String) As String()
        Dim entrada = CType(Miembro(f, "oParametros").lArchivos, List(Of WS_CuentaExpress.EntradaZip)).First(Function(e) e.Nombre = nombre)
        Return Text.Encoding.UTF8.GetString(entrada.Archivo).Split({vbCrLf}, StringSplitOptions.None)
    End Function

    Public Sub De_la_carpeta_al_resumen_con_productos_repetidos()
        ' Zips are counted before the run so the test can require exactly one new zip, whatever
        ' earlier runs left behind.
        Dim inicioZips = Directory.GetFiles(Utilities.CatalogosPath, "*.zip").Length
        Dim f = Iniciar()
        f.AnalizarCarpeta(CarpetaCompleta())
        ' A repeated product number stops the flow at the Producto step; with no duplicates it
        ' goes straight to Resumen, as the next test shows.
        Igual("Producto", Paso(f), "paso")
        Verificar(Control(f, "txtTProductoProdIguales").Text.Contains("P1: 2"), "P1 repetido")
        Clic(f, "btnTProductoContinuar")
        Igual("Conservar", Paso(f), "paso")
        Clic(f, "btnTConservar")
        Igual("Resumen", Paso(f), "paso")

        ' Each item is "suffix:expected". For example, "RFCRes:2" checks that lblTResumenRFCRes
        ' shows "2".
        For Each figura In {"TotalRes:10", "AnalizadosRes:4", "NoCompatiblesRes:1", "VersionRes:1", "TimbreRes:1", "RFCRes:2", "NoAnalizadosRes:1"}
            Igual(figura.Split(":"c)(1), Control(f, "lblTResumen" & figura.Split(":"c)(0)).Text, figura)
        Next
        Igual(EMISOR, Control(f, "lblRFCEncontrado").Text, "RFC")
        Dim parametros = Miembro(f, "oParametros")
        Igual("Emisor de prueba|601", parametros.Nombre & "|" & parametros.RegimenFiscal, "emisor")
        Igual("Empleados.csv,Clientes.csv,Productos.csv,Impuestos.csv", String.Join(",", CType(parametros.lArchivos, List(Of WS_CuentaExpress.EntradaZip)).Select(Function(e) e.Nombre)), "catálogos")

        Dim clientes = Catalogo(f, "Clientes.csv")
        Igual("""Rfc"",""Nombre"",""ResidenciaFiscal"",""NumRegIdTrib"",""UsoCFDI""", clientes(0), "cabecera")
        ' Only receivers BBB and CCC reach the catalogue, giving a header plus two rows. CCC comes
        ' first because a2 has the latest date.
        Igual("""CCC020202CCC"",""Cliente CCC020202CCC"","""","""",""G03""", clientes(1), "cliente más reciente primero")
        Igual(3, clientes.Length, "dos clientes")
        Verificar(Catalogo(f, "Empleados.csv")(1).StartsWith("""E1"",""XEXX010101HNEXXXA4"""), "empleado")
        ' The three products are P1 "Producto uno", P1 "Otro producto" and P2. Both P1 rows
        ' survive because the Conservar step keeps the original numbers.
        Igual(4, Catalogo(f, "Productos.csv").Length, "tres productos")
        Dim impuestos = Catalogo(f, "Impuestos.csv")
        ' Skip(1) drops the header, and the order checked is federal transfer, federal retention,
        ' then local transfer.
        Igual("""Traslado federal"",""002"",""Tasa"",""0.160000""|""Retención federal"",""001"",""Tasa"",""0.100000""|""Traslado local"",""ISH"",""Tasa"",""3.00""", String.Join("|", impuestos.Skip(1)), "impuestos")

        ' Sorting by write time makes Last the newest zip, the one this run created.
        Dim zips = Directory.GetFiles(Utilities.CatalogosPath, "*.zip").OrderBy(Function(z) File.GetLastWriteTime(z)).ToList()
        Igual(inicioZips + 1, zips.Count, "un zip nuevo")
        Using zip As New ZipFile(zips.Last())
            ' The four entries match the four catalogues listed in lArchivos.
            Igual(4L, zip.Count, "entradas del zip")
        End Using
        ' g_error.xml, whose date cannot be read, must be recorded in the XML error log.
        Verificar(File.ReadAllText(Utilities.AppPath & "\Logs\Log_errorXML.xml").Contains("g_error.xml"), "factura con error registrada")
    End Sub

    Public Sub Sin_productos_repetidos_los_catalogos_se_crean_solos()
        Dim carpeta = CarpetaTemporal()
        Escribir(carpeta, "a.xml")
        Dim f = Iniciar()
        f.AnalizarCarpeta(carpeta)
        Igual("Resumen", Paso(f), "paso")
        Igual("1", Control(f, "lblTResumenAnalizadosRes").Text, "analizados")
        Igual("""P1"",""01010101"",""H87"",""Pieza"",""Producto uno"",""100.00""", Catalogo(f, "Productos.csv")(1), "número conservado")
    End Sub

    Public Sub Cancelar_detiene_el_analisis()
        Dim f = Iniciar()
        ' Adjuntar is selected first so that cancelling has a known step to return to. BeginInvoke
        ' queues the click on the form's message queue instead of running it before
        ' AnalizarCarpeta is called.
        CType(Miembro(f, "tabProcesoPasos"), TabControl).SelectedTab = CType(Miembro(f, "UiTabAdjuntar"), TabPage)
        f.BeginInvoke(New Action(Sub() Clic(f, "btnCancelarAnalisis")))
        f.AnalizarCarpeta(CarpetaCompleta())
        Igual("Adjuntar", Paso(f), "paso")
        Igual(0D, CType(Miembro(f, "oReporteXML"), ReporteXML).Exitosos, "nada analizado")
        Igual(False, Miembro(f, "IsBusy"), "ocupado")
    End Sub

    Public Sub Numeros_nuevos_o_conservados_y_productos_mas_recientes()
        Dim f = Iniciar()
        f.AnalizarCarpeta(CarpetaCompleta())
        ' With True, the products are renumbered 1, 2, 3 by recency. With False, they keep P1,
        ' which gives two "P1" rows.
        Verificar(f.CrearXMLCatalogos(True), "catálogos")
        Dim productos = Catalogo(f, "Productos.csv")
        Verificar(productos(1).StartsWith("""1"",") AndAlso productos(2).StartsWith("""2"",") AndAlso productos(3).StartsWith("""3"","), "números nuevos")
        Verificar(productos(1).Contains("Otro producto") OrElse productos(1).Contains("Producto dos"), "el más reciente primero")
        f.CrearXMLCatalogos(False)
        Igual(2, Catalogo(f, "Productos.csv").Count(Function(l) l.StartsWith("""P1"",")), "números conservados")
    End Sub

    Public Sub Limites_de_filas()
        Dim f = Iniciar()
        ' Setting the RFC and a fresh ReporteXML lets catalogues be built from hand-filled lists
        ' without analysing a folder.
        Miembro(f, "oParametros").RFC = EMISOR
        Asignar(f, "oReporteXML", New ReporteXML)
        Dim clientes = CType(Miembro(f, "lCliente"), List(Of Receptor))
        Dim productos = CType(Miembro(f, "lConcepto"), List(Of Concepto))
        Dim nominas = CType(Miembro(f, "lNomina"), List(Of Nomina1_2))
        ' Each client and product is one minute later than the one before, so C3001 is the newest
        ' and C1 the oldest. Only the first 1000 entries get payroll data.
        For i = 1 To 3001
            clientes.Add(New Receptor With {.Rfc = "C" & i, .fechaCFDI = New Date(2020, 1, 1).AddMinutes(i)})
            productos.Add(New Concepto With {.NoIdentificacion = "P" & i, .fechaCFDI = New Date(2020, 1, 1).AddMinutes(i)})
            If i <= 1000 Then nominas.Add(New Nomina1_2 With {.ReceptorNomina1_2 = New ReceptorNomina1_2 With {.CURP = "CURP" & i}})
        Next
        f.CrearXMLCatalogos(False)
        Dim catalogoClientes = Catalogo(f, "Clientes.csv")
        ' 3001 lines are a header plus 3000 rows, so one of the 3001 clients is dropped, and the
        ' check on "C1" shows it is the oldest one.
        Igual(3001, catalogoClientes.Length, "3000 clientes")
        Verificar(catalogoClientes(1).StartsWith("""C3001""") AndAlso Not catalogoClientes.Any(Function(l) l.StartsWith("""C1""")), "los más recientes")
        Igual(3001, Catalogo(f, "Productos.csv").Length, "3000 productos")
        ' The 1000 payroll entries yield 1000 lines, which are a header plus 999 employees.
        Igual(1000, Catalogo(f, "Empleados.csv").Length, "999 empleados")
    End Sub

    Public Sub Sin_RFC_no_hay_catalogos_pero_si_resumen()
        Dim carpeta = CarpetaTemporal()
        ' A version 3.2 invoice is counted under VersionRes, so no RFC is found and
        ' CrearXMLCatalogos returns False, leaving lArchivos Nothing.
        Escribir(carpeta, "a.xml", version:="3.2")
        Dim f = Iniciar()
        f.AnalizarCarpeta(carpeta)
        Igual("Resumen", Paso(f), "paso")
        Verificar(Not f.CrearXMLCatalogos(False), "sin RFC devuelve False")
        Verificar(Miembro(f, "oParametros").lArchivos Is Nothing, "sin catálogos")
        Igual("1", Control(f, "lblTResumenVersionRes").Text, "versión")
    End Sub
End Class
