Imports System.IO
Imports System.Configuration
Imports System.Windows.Forms
Imports System.Xml
Imports ELBEVEL.CuentaExpressDesk.CFDI3_3


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
#End Region


#Region "Funciones Públicas"
    ''' <summary>
    ''' Returns Log_errorXML.xml as the first entry when that file exists, then one entry named
    ''' "Informacion" holding a zip of every file in oReporteXML.lRutaComprobanteError. Any failure
    ''' returns Nothing, not a partial list, so callers must handle Nothing.
    ''' </summary>
    Public Function crearZipXMLError() As List(Of WS_CuentaExpress.EntradaZip)
        ' The log entry, when present, is added first and the "Informacion" zip last, so the
        ' result holds one or two entries, or is Nothing.
        Dim lstEntradaZip As New List(Of WS_CuentaExpress.EntradaZip)

        Try
            Dim Origen As FileStream

            'AGREGAR EL LOG DE EXCEPCIONES
            Dim directorio As New System.IO.DirectoryInfo(Utilities.LogsPath)
            Dim ArchivosXML As List(Of FileInfo)
            ' GetFiles throws when LogsPath does not exist, and the catch then makes the whole
            ' result Nothing.
            ArchivosXML = directorio.GetFiles("*.xml").ToList()

            'Obtener la ruta del archivo Log_errorXML.xml
            Dim rutaLogXML As String = String.Format("{0}\Logs\Log_errorXML.xml", Utilities.AppPath)
            ' This path is built from AppPath, not LogsPath, so the log is found only in the Logs
            ' folder under the application path.
            If File.Exists(rutaLogXML) Then
                Origen = File.OpenRead(rutaLogXML)
                ' VB sizes arrays by upper bound, so Length - 1 gives exactly Length bytes: a
                ' 1024-byte file gives a(1023), which holds 1024 elements. An empty file gives
                ' a(-1), an empty array. CInt throws above Integer.MaxValue, and the catch then
                ' returns Nothing.
                Dim archivoBytesLogXML(CInt(Origen.Length - 1)) As Byte
                Origen.Read(archivoBytesLogXML, 0, archivoBytesLogXML.Length)
                Origen.Dispose()
                Dim entradaZipLogXML As New WS_CuentaExpress.EntradaZip
                With entradaZipLogXML
                    .Archivo = archivoBytesLogXML
                    ' Only the file name after the last backslash is kept as the entry name.
                    .Nombre = rutaLogXML.Split("\"c).Last
                End With
                lstEntradaZip.Add(entradaZipLogXML)
            End If

            ' LogsPath is joined with no separator, so it must end in a backslash.
            Dim rutazip As String = String.Format("{0}xmlError.zip", Utilities.LogsPath)
            ' This removes the zip left by an earlier run. File.Delete does nothing when the file
            ' is absent, so the first run needs no check.
            File.Delete(rutazip)

            'Comprimir archivos XML.
            Dim fs As FileStream = File.Create(rutazip)
            Dim oStream As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(fs)
            Dim buffer As Byte()
            Dim entrada As ICSharpCode.SharpZipLib.Zip.ZipEntry

            'Agregar los archivos XML que se tengan error.
            For Each rutaComprobanteError As String In oReporteXML.lRutaComprobanteError
                ' Each listed path must still be readable. One moved or locked file throws, and
                ' the catch then discards the whole list, including the log entry already added.
                Origen = File.OpenRead(rutaComprobanteError)
                buffer = New Byte(CInt(Origen.Length - 1)) {}
                Origen.Read(buffer, 0, buffer.Length)
                Origen.Dispose()

                'Crear el objeto de la entrada del Zip.
                entrada = New ICSharpCode.SharpZipLib.Zip.ZipEntry(rutaComprobanteError.Split("\"c).Last)
                entrada.DateTime = DateTime.Now
                ' Size is set to the exact byte count before PutNextEntry, so the declared size of
                ' the entry matches the bytes written next.
                entrada.Size = buffer.Length

                'Agregar el archivo al Zip.
                oStream.PutNextEntry(entrada)
                oStream.Write(buffer, 0, buffer.Length)
            Next
            ' Finish writes the zip's central directory and Close also closes fs. The file must be
            ' complete and released before it is read back below.
            oStream.Finish()
            oStream.Close()

            ' The finished zip is read back from disk whole, so the entry sent holds the
            ' compressed archive, not the original files. With no error paths the zip is still
            ' created, with no entries in it.
            Origen = File.OpenRead(rutazip)
            Dim archivoBytesZip(CInt(Origen.Length - 1)) As Byte
            Origen.Read(archivoBytesZip, 0, archivoBytesZip.Length)
            Origen.Dispose()

            'La primera entrada del objeto es la factura XML.
            Dim entradaZip As New WS_CuentaExpress.EntradaZip
            With entradaZip
                .Archivo = archivoBytesZip
                ' The service receives this fixed name, not the name of the file on disk.
                .Nombre = "Informacion"
            End With
            lstEntradaZip.Add(entradaZip)

        Catch ex As Exception
            ' The exception is swallowed here: nothing is logged, and the caller sees only
            ' Nothing.
            lstEntradaZip = Nothing
        End Try

        Return lstEntradaZip
    End Function

    ''' <summary> Obtiene todos los archivos creados el dia de hoy, para ser enviados al soporte tecnico para su revisíón en caso de algún error </summary>
    Private Function ObtenerArchivosParaSoporte() As List(Of WS_CuentaExpress.EntradaZip)
        Dim lstEntradas As New List(Of WS_CuentaExpress.EntradaZip)
        ' This first instance is never added. Each matching file gets a fresh EntradaZip below, so
        ' no two entries share an object.
        Dim oEntradaZip As New WS_CuentaExpress.EntradaZip

        'Logs
        Dim Origen As FileStream
        Dim diLogs = New System.IO.DirectoryInfo(Utilities.LogsPath)
        ' Only *.xml files directly in LogsPath are read; subfolders are not searched.
        Dim fiAllLogs As FileInfo() = diLogs.GetFiles("*.xml")
        For Each fiLogs As FileInfo In fiAllLogs
            ' Both dates are formatted the same way in the current culture, so this is a
            ' same-calendar-day test on local time. A log written at 23:59 yesterday is left out;
            ' one written at 00:01 today is included.
            If Format(DateTime.Now, "dd/MM/yyyy") = Format(fiLogs.LastWriteTime, "dd/MM/yyyy") Then
                ' There is no Try here, unlike crearZipXMLError, so an unreadable file throws to
                ' the caller.
                Origen = File.OpenRead(fiLogs.FullName)
                Dim archivoBytes(CInt(Origen.Length - 1)) As Byte
                Origen.Read(archivoBytes, 0, archivoBytes.Length)
                Origen.Dispose()

                'Crear entrada.
                oEntradaZip = New WS_CuentaExpress.EntradaZip
                With oEntradaZip
                    .Archivo = archivoBytes
                    .Nombre = fiLogs.Name
                End With
                lstEntradas.Add(oEntradaZip)
            End If
        Next


        'Catalogos
        Dim CatalogoFolder = New System.IO.DirectoryInfo(Utilities.CatalogosPath)
        ' These include the zips that crearZipCatalogos saves, so catalogs built today are sent
        ' too.
        Dim rgfiCatalogo() As FileInfo = CatalogoFolder.GetFiles("*.zip")
        For Each fiLogs As FileInfo In rgfiCatalogo
            If Format(DateTime.Now, "dd/MM/yyyy") = Format(fiLogs.LastWriteTime, "dd/MM/yyyy") Then
                Origen = File.OpenRead(fiLogs.FullName)
                Dim archivoBytes(CInt(Origen.Length - 1)) As Byte
                Origen.Read(archivoBytes, 0, archivoBytes.Length)
                Origen.Dispose()

                'Crear entrada.
                oEntradaZip = New WS_CuentaExpress.EntradaZip
                With oEntradaZip
                    .Archivo = archivoBytes
                    .Nombre = fiLogs.Name
                End With
                lstEntradas.Add(oEntradaZip)
            End If
        Next

        ' The list is empty, not Nothing, when no file was written today.
        Return lstEntradas
    End Function

    ''' <summary>
    ''' Does nothing and returns False when oParametros.RFC is empty, but the report is still shown.
    ''' Each call replaces oParametros.lArchivos, so archives from an earlier call are dropped.
    ''' </summary>
    Public Function CrearXMLCatalogos(ByVal bCrearNoIdentificacion As Boolean) As Boolean
        ' crearZipCatalogos fills this by reference when zipping fails.
        Dim mensajeError As String = ""
        Dim funcion As String = "CrearXMLCatalogos"
        Dim bExito As Boolean = False
        Try
            If Not String.IsNullOrEmpty(oParametros.RFC) Then
                oParametros.lArchivos = New List(Of WS_CuentaExpress.EntradaZip)
                ' A catalog is built only for lists that exist and have items.
                If lNomina IsNot Nothing AndAlso lNomina.Count > 0 Then
                    ' Each catalog builder adds one CSV entry to lArchivos. The entries therefore
                    ' come in the order Empleados.csv, Clientes.csv, Productos.csv, Impuestos.csv,
                    ' with any catalog whose list is empty skipped.
                    CrearCatalogoEmpleados(lNomina, oParametros.lArchivos)
                    Utilities.RegistrarLog(funcion, "NA", "CrearCatalogoEmpleados(lNomina, oParametros.lArchivos)", lNomina.Count.ToString & " empleados encontrados.", "")
                End If

                If lCliente IsNot Nothing AndAlso lCliente.Count > 0 Then
                    CrearCatalogoClientes(lCliente, oParametros.lArchivos)
                    Utilities.RegistrarLog(funcion, "NA", "CrearCatalogoClientes(lCliente, oParametros.lArchivos)", lCliente.Count.ToString & " clientes encontrados.", "")
                End If

                If lConcepto IsNot Nothing AndAlso lConcepto.Count > 0 Then
                    ' bCrearNoIdentificacion is passed through. CrearCatalogoProductos reads
                    ' lConcepto itself and does not take it as an argument.
                    CrearCatalogoProductos(bCrearNoIdentificacion, oParametros.lArchivos)
                    Utilities.RegistrarLog(funcion, "NA", "CrearCatalogoProductos(lConcepto, oParametros.lArchivos)", lConcepto.Count.ToString & " productos encontrados.", "")
                End If

                ' Any one non-empty tax list is enough to build the single tax catalog covering
                ' all four kinds.
                If (lImpFedRetencion IsNot Nothing AndAlso lImpFedRetencion.Count > 0) Or
                    (lImpFedTraslado IsNot Nothing AndAlso lImpFedTraslado.Count > 0) Or
                    (lImpLocRetencion IsNot Nothing AndAlso lImpLocRetencion.Count > 0) Or
                    (lImpLocTraslado IsNot Nothing AndAlso lImpLocTraslado.Count > 0) Then
                    CrearCatalogoImpuestos(oParametros.lArchivos)
                    Utilities.RegistrarLog(funcion, "NA", "CrearCatalogoImpuestos(oParametros.lArchivos)", "", "")
                End If


                ' The zip is only a timestamped copy under CatalogosPath. The entries that
                ' CrearCuentaWS uploads stay in oParametros.lArchivos.
                crearZipCatalogos(oParametros.lArchivos, mensajeError)
                MostrarError(Nothing, False, funcion, "NA", "crearZipCatalogos(oParametros.lArchivos, mensajeError)", "")
                bExito = True
            End If

            ' The summary is refreshed and shown whether or not an RFC was found, but not when an
            ' exception reaches the catch.
            MostrarReporte(True)

        Catch ex As Exception
            MostrarError(ex, True, funcion, "NA", "", "")
            bExito = False
        End Try

        Return bExito
    End Function

    ''' <summary>
    ''' Registers the account, then uploads oParametros.lArchivos with the same client. The catalogs
    ''' are uploaded only after registration succeeds or reports an existing account.
    ''' </summary>
    Public Sub CrearCuentaWS()
        Dim funcion As String = "CrearCuentaWS"
        Try
            ' The bar moves through 10, 20, 30, 50, 60 and 100 as the steps go; a failure leaves
            ' it at the last value reached.
            prgBarTEspera.Value = 10
            oParametros.token = Utilities.EncryptSha256(token)
            oParametros.email = txtEmail.Text.Trim

            ' The setting text is converted to Boolean, so it must hold True or False. Only when
            ' it is True does a typed RFC replace oParametros.RFC.
            If System.Configuration.ConfigurationManager.AppSettings("VersionPrueba") AndAlso Not String.IsNullOrEmpty(txtRFC.Text) Then
                oParametros.RFC = txtRFC.Text.Trim
            End If
            lblEstatusEspera.Text = "Registrar al usuario " & oParametros.RFC
            Utilities.RegistrarLog(funcion, "NA", "Se creo el objeto para registrar al usuario.", "RFC: " & oParametros.RFC, "Marca:" & Utilities.Marca, "email: " & oParametros.email)

            prgBarTEspera.Value = 20

            ' One client serves both RegistrarUsuario and AgregarCatalogos below.
            Dim servicio As New WS_CuentaExpress.ServicioCuentaExpressClient

            prgBarTEspera.Value = 30
            ' Each service call overwrites oWSRespuesta, so after AgregarCatalogos it no longer
            ' holds the registration reply.
            oWSRespuesta = servicio.RegistrarUsuario(oParametros)

            prgBarTEspera.Value = 50
            lblEstatusEspera.Text = "Agregar catalogos"

            If oWSRespuesta.BanderaExito Then
                lblTCorrectoTitulo.Text = "Cuenta creada correctamente"
                lblTCorrectoCuenta.Text = oParametros.RFC
                lblTCorrectoUs.Text = oWSRespuesta.Usuario
                ' A new account shows the user and password returned by the service. The
                ' existing-account branch below hides them.
                lblTCorrectoPass.Text = oWSRespuesta.Contrasenia
                lblTCorrectoContrasenia.Visible = True
                lblTCorrectoPass.Visible = True
                lnkTCorrectoPass.Visible = True
                prgBarTEspera.Value = 60
                Utilities.RegistrarLog(funcion, oParametros.RFC, "servicio.RegistrarUsuario(oParametros)", "Marca:" & Utilities.Marca, "email: " & oParametros.email)

                ' Sends oParametros again, this time for its lArchivos, which must already hold
                ' the catalogs built by CrearXMLCatalogos.
                oWSRespuesta = servicio.AgregarCatalogos(oParametros)
                prgBarTEspera.Value = 100
                ' Waits two seconds with the bar at 100 before switching tabs.
                Utilities.Sleep(2000)
                If oWSRespuesta.BanderaExito Then
                    Utilities.RegistrarLog(funcion, oParametros.RFC, "servicio.AgregarCatalogos(oParametros)", "Se agregaron los catalogos", "")

                    UiTabExito.Selected = True
                    NumPaso(4)
                Else
                    MostrarError(Nothing, True, funcion, oParametros.RFC, "servicio.AgregarCatalogos(oParametros)", "No se agregaron los catalogos")
                End If
            Else
                ' "0" in MensajeError marks an account that already exists. Its catalogs are still
                ' uploaded, and the RFC is shown as the user name.
                If oWSRespuesta.MensajeError = "0" Then
                    'EL CLIENTE YA EXISTE. 
                    prgBarTEspera.Value = 60
                    Utilities.RegistrarLog(funcion, oParametros.RFC, "La cuenta ya existe.", "", "")
                    oWSRespuesta = servicio.AgregarCatalogos(oParametros)
                    prgBarTEspera.Value = 100
                    Utilities.Sleep(2000)
                    If oWSRespuesta.BanderaExito Then
                        Utilities.RegistrarLog(funcion, oParametros.RFC, "servicio.AgregarCatalogos(oParametros)", "Se agregaron los catalogos", "")
                        lblTCorrectoTitulo.Text = " Se ha actualizado tu cuenta en nuestro Sistema"
                        lblTCorrectoUs.Text = oParametros.RFC
                        lblTCorrectoCuenta.Text = oParametros.RFC
                        lblTCorrectoContrasenia.Visible = False
                        lblTCorrectoPass.Visible = False
                        lnkTCorrectoPass.Visible = False
                        UiTabExito.Selected = True
                        NumPaso(4)
                    Else
                        MostrarError(Nothing, True, funcion, oParametros.RFC, "servicio.AgregarCatalogos(oParametros)", "No se agregaron los catalogos")
                    End If

                Else
                    MostrarError(Nothing, True, funcion, oParametros.RFC, "servicio.RegistrarUsuario(oParametros)", "No se agregaro la cuenta")
                End If

            End If
        Catch ex As Exception
            MostrarError(ex, True, funcion, oParametros.RFC, "servicio.RegistrarUsuario(oParametros)", "No se agregaro la cuenta")
        Finally
            ' The cursor is restored on every path, including failures.
            Utilities.CursorDefault(Me)
        End Try
    End Sub

    ''' <summary>
    ''' Sends crearZipXMLError's files to support under a fixed subject. Errors go to MostrarError
    ''' with False, unlike CrearCuentaWS.
    ''' </summary>
    Public Sub EnviarCorreoXMLErrorWS()
        Dim funcion As String = "EnviarCorreoXMLErrorWS"

        Try
            oParametros.token = Utilities.EncryptSha256(token)
            oParametros.email = txtEmail.Text.Trim

            If System.Configuration.ConfigurationManager.AppSettings("VersionPrueba") AndAlso Not String.IsNullOrEmpty(txtRFC.Text) Then
                ' The typed RFC is taken without Trim here, unlike in CrearCuentaWS.
                oParametros.RFC = txtRFC.Text
            End If

            ' When zipping fails, this is Nothing and the request is sent with no files.
            oParametros.lArchivos = crearZipXMLError()

            Dim servicio As New WS_CuentaExpress.ServicioCuentaExpressClient
            ' The subject line is fixed; the support files travel in oParametros.lArchivos.
            oWSRespuesta = servicio.EnviarCorreoSoporte(oParametros, "CuentaExpress. Excepciones de facturas.")
            If oWSRespuesta.BanderaExito Then
                Utilities.RegistrarLog(funcion, oParametros.email, "servicio.EnviarCorreoSoporte(oParametros)", "Marca:" & Utilities.Marca, "")
            Else
                ' A rejected request is only logged, and no message is shown to the user.
                Utilities.RegistrarLog(funcion, oParametros.RFC, "servicio.AgregarCatalogos(oParametros)", "No se agregaron los catalogos", "")
            End If
        Catch ex As Exception
            MostrarError(ex, False, funcion, oParametros.RFC, "servicio.RegistrarUsuario(oParametros)", "No se agregaro la cuenta")
        Finally
            Utilities.CursorDefault(Me)
        End Try
    End Sub

#End Region

#Region "Análisis de la carpeta"
    ''' <summary>
    ''' Shared across the form's instances and keyed by Deserializar. XmlSerializer instances built
    ''' with overrides or a root attribute are not cached by .NET, and each one generates a new
    ''' assembly. Reusing them keeps a scan of many files from building one serializer per node.
    ''' </summary>
    Private Shared ReadOnly serializadores As New Dictionary(Of String, Xml.Serialization.XmlSerializer)

    ''' <summary>
    ''' Lee cada *.xml de la carpeta con analizarFactura, mostrando el avance; al terminar muestra los
    ''' productos repetidos o, sin ellos, crea los catálogos conservando sus números.
    ''' </summary>
    Public Sub AnalizarCarpeta(ByVal ruta As String)
        ' Every scan starts from empty state: a new report, no account RFC and empty lists, so
        ' results from an earlier folder never mix in. Clearing the RFC lets the first valid
        ' emisor set the account.
        oReporteXML = New ReporteXML
        oParametros.RFC = Nothing
        oParametros.Nombre = Nothing
        oParametros.RegimenFiscal = Nothing
        sRFCNoValido = ""
        ' MinValue makes the first parsed Fecha always later, so fechaCFDI ends as the newest date
        ' among the files analyzed.
        fechaCFDI = DateTime.MinValue
        lCliente.Clear()
        lConcepto.Clear()
        lProductosRepetidos.Clear()
        lImpFedTraslado.Clear()
        lImpFedRetencion.Clear()
        lImpLocTraslado.Clear()
        lImpLocRetencion.Clear()
        lNomina.Clear()

        Dim archivos As String() = Directory.GetFiles(ruta, "*.xml")
        ' The ordinal sort gives the same file order on every machine. Order matters because the
        ' first valid file sets the RFC, and equal dates keep the earlier file's data.
        Array.Sort(archivos, StringComparer.Ordinal)
        oReporteXML.TotalArchivosEncontrados = archivos.Length
        IsBusy = True
        IsCancel = False
        pnlTAdjuntarEstatus.Visible = True
        ' With no files, the bar gets a Maximum of 1 and stays at 0 rather than having a zero
        ' range.
        prgBar1.Maximum = Math.Max(archivos.Length, 1)
        prgBar1.Value = 0
        Try
            For i As Integer = 0 To archivos.Length - 1
                ' DoEvents lets the form handle clicks between files, so a cancel takes effect
                ' only before the next file starts, never during one.
                Utilities.DoEvents()
                If IsCancel Then Exit For
                lblStatus.Text = String.Format("Analizando {0} de {1}: {2}", i + 1, archivos.Length, Path.GetFileName(archivos(i)))
                analizarFactura(archivos(i))
                prgBar1.Value = i + 1
            Next
        Finally
            ' Runs even if an exception escapes the loop, so the busy flag and the status panel
            ' are always reset.
            IsBusy = False
            pnlTAdjuntarEstatus.Visible = False
        End Try

        ' A cancelled scan keeps its partial lists but shows no report and builds no catalogs.
        If IsCancel Then
            UiTabAdjuntar.Selected = True
            Return
        End If

        ' lConcepto already merges products that match in NoIdentificacion, ClaveProdServ,
        ' ClaveUnidad and Descripcion. A group larger than one therefore means the same number on
        ' different products: "A1" with descriptions "Tornillo" and "Tuerca" gives Total 2. Empty
        ' or Nothing numbers are not checked.
        For Each grupo In lConcepto.Where(Function(c) Not String.IsNullOrEmpty(c.NoIdentificacion)).GroupBy(Function(c) c.NoIdentificacion).Where(Function(g) g.Count > 1)
            lProductosRepetidos.Add(New ProductosRepetidos With {.NoIdentificacion = grupo.Key, .Total = grupo.Count})
        Next

        ' Repeated numbers stop the flow at the product tab; the catalogs are built here only when
        ' every number is unique.
        If lProductosRepetidos.Count > 0 Then
            txtTProductoProdIguales.Text = String.Join(Environment.NewLine, lProductosRepetidos.Select(Function(p) String.Format("No. de identificación {0}: {1} productos distintos", p.NoIdentificacion, p.Total)))
            UiTabProducto.Selected = True
        Else
            ' False keeps each product's own NoIdentificacion in the catalog.
            CrearXMLCatalogos(False)
        End If
    End Sub

    ''' <summary>
    ''' Clasifica un archivo en oReporteXML y, si es un CFDI 3.3 timbrado del emisor de la cuenta, toma
    ''' de él clientes o empleados, productos e impuestos.
    ''' </summary>
    Private Sub analizarFactura(ByVal rutaArchivo As String)
        Try
            Dim documento As New XmlDocument
            Try
                ' The size is checked before Load, so an oversized file is counted as not XML
                ' without being parsed.
                If New FileInfo(rutaArchivo).Length > Utilities.TAM_MAX_ARCHIVO_XML Then
                    oReporteXML.NoSonXML += 1
                    Return
                End If
                documento.Load(rutaArchivo)
            Catch ex As XmlException
                oReporteXML.NoSonXML += 1
                Return
            End Try

            Dim ns As New XmlNamespaceManager(documento.NameTable)
            ' These prefixes exist only for the XPath queries below. They must map to the exact
            ' namespace URIs in the files, or the nodes are not found.
            ns.AddNamespace("cfdi", Utilities.NAMESPACE_CFDI_33)
            ns.AddNamespace("tfd", Utilities.NAMESPACE_TIMBREFISCALDIGITAL_11)
            ns.AddNamespace("nomina12", Utilities.NAMESPACE_NOMINA_12)
            ns.AddNamespace("implocal", Utilities.NAMESPACE_IMPUESTOS_LOCALES)

            Dim comprobante As XmlElement = CType(documento.SelectSingleNode("/cfdi:Comprobante", ns), XmlElement)
            ' A root in another namespace, or a Version other than exactly "3.3", is counted as
            ' not 3.3. A missing Version reads as "" and fails too.
            If comprobante Is Nothing OrElse comprobante.GetAttribute("Version") <> "3.3" Then
                oReporteXML.NoSonVersion33 += 1
                Return
            End If
            ' Only a TimbreFiscalDigital under Complemento counts as stamped.
            If comprobante.SelectSingleNode("cfdi:Complemento/tfd:TimbreFiscalDigital", ns) Is Nothing Then
                oReporteXML.NoTimbrados += 1
                Return
            End If

            ' A comprobante with no cfdi:Emisor passes Nothing to Deserializar, which throws, so
            ' the file ends up in the error list.
            Dim emisor As Emisor = Deserializar(Of Emisor)(comprobante.SelectSingleNode("cfdi:Emisor", ns))
            If emisor.Rfc Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(emisor.Rfc, Utilities.REGEX_RFC) Then
                oReporteXML.RFCNoValidos += 1
                ' sRFCNoValido keeps only the last invalid RFC seen.
                sRFCNoValido = emisor.Rfc
                Return
            End If
            ' The first file that passes every check sets the account RFC. Later files with
            ' another RFC are counted in OtroRFC and contribute nothing: A.xml from RFC X and then
            ' B.xml from RFC Y give Exitosos 1 and OtroRFC 1.
            If String.IsNullOrEmpty(oParametros.RFC) Then
                oParametros.RFC = emisor.Rfc
                oParametros.Nombre = emisor.Nombre
                oParametros.RegimenFiscal = emisor.RegimenFiscal
            ElseIf emisor.Rfc <> oParametros.RFC Then
                oReporteXML.OtroRFC += 1
                Return
            End If

            ' Fecha is parsed only after the RFC is taken. A file with a missing or unparseable
            ' Fecha can therefore set oParametros.RFC and still be counted as an error.
            Dim fecha As Date = Date.Parse(comprobante.GetAttribute("Fecha"), Globalization.CultureInfo.InvariantCulture)
            If fecha > fechaCFDI Then fechaCFDI = fecha

            ' A payroll comprobante adds its employees instead of a client; its concepts and taxes
            ' are still collected below.
            Dim nominas As XmlNodeList = comprobante.SelectNodes("cfdi:Complemento/nomina12:Nomina", ns)
            If nominas.Count > 0 Then
                For Each nodo As XmlNode In nominas
                    lNomina.Add(Deserializar(Of Nomina1_2)(nodo))
                Next
            Else
                Dim receptor As Receptor = Deserializar(Of Receptor)(comprobante.SelectSingleNode("cfdi:Receptor", ns))
                receptor.fechaCFDI = fecha
                ' Clients are matched by Rfc only. A newer comprobante replaces the stored
                ' receptor, while an equal or older date keeps the first: RFC Z seen in January
                ' and then in March keeps the March data.
                Dim cliente As Receptor = lCliente.Find(Function(c) c.Rfc = receptor.Rfc)
                If cliente Is Nothing Then
                    lCliente.Add(receptor)
                ElseIf fecha > cliente.fechaCFDI Then
                    lCliente(lCliente.IndexOf(cliente)) = receptor
                End If
            End If

            For Each nodo As XmlNode In comprobante.SelectNodes("cfdi:Conceptos/cfdi:Concepto", ns)
                Dim concepto As Concepto = Deserializar(Of Concepto)(nodo)
                concepto.fechaCFDI = fecha
                ' VB string = treats Nothing and "" as equal, so a missing NoIdentificacion
                ' matches an empty one.
                Dim producto As Concepto = lConcepto.Find(Function(c) c.NoIdentificacion = concepto.NoIdentificacion AndAlso c.ClaveProdServ = concepto.ClaveProdServ AndAlso c.ClaveUnidad = concepto.ClaveUnidad AndAlso c.Descripcion = concepto.Descripcion)
                If producto Is Nothing Then
                    lConcepto.Add(concepto)
                ElseIf fecha > producto.fechaCFDI Then
                    lConcepto(lConcepto.IndexOf(producto)) = concepto
                End If
                If concepto.Impuestos IsNot Nothing Then
                    ' If supplies an empty list when the node has no Traslados, so the loop never
                    ' runs over Nothing.
                    For Each traslado As TrasladoConcepto In If(concepto.Impuestos.Traslados, New List(Of TrasladoConcepto))
                        ' Taxes are unique by Impuesto, TipoFactor and TasaOCuota. The first
                        ' occurrence is kept and never replaced by a later date.
                        If Not lImpFedTraslado.Exists(Function(t) t.Impuesto = traslado.Impuesto AndAlso t.TipoFactor = traslado.TipoFactor AndAlso t.TasaOCuota = traslado.TasaOCuota) Then lImpFedTraslado.Add(traslado)
                    Next
                    For Each retencion As RetencionConcepto In If(concepto.Impuestos.Retenciones, New List(Of RetencionConcepto))
                        If Not lImpFedRetencion.Exists(Function(r) r.Impuesto = retencion.Impuesto AndAlso r.TipoFactor = retencion.TipoFactor AndAlso r.TasaOCuota = retencion.TasaOCuota) Then lImpFedRetencion.Add(retencion)
                    Next
                End If
            Next

            Dim nodoLocales As XmlNode = comprobante.SelectSingleNode("cfdi:Complemento/implocal:ImpuestosLocales", ns)
            If nodoLocales IsNot Nothing Then
                Dim locales As ImpuestosLocales = Deserializar(Of ImpuestosLocales)(nodoLocales)
                For Each traslado As TrasladoLocal In If(locales.TrasladosLocales, New List(Of TrasladoLocal))
                    ' Local taxes are unique by name and rate, again keeping the first occurrence.
                    If Not lImpLocTraslado.Exists(Function(t) t.ImpLocTrasladado = traslado.ImpLocTrasladado AndAlso t.TasadeTraslado = traslado.TasadeTraslado) Then lImpLocTraslado.Add(traslado)
                Next
                For Each retencion As RetencionLocal In If(locales.RetencionesLocales, New List(Of RetencionLocal))
                    If Not lImpLocRetencion.Exists(Function(r) r.ImpLocRetenido = retencion.ImpLocRetenido AndAlso r.TasadeRetencion = retencion.TasadeRetencion) Then lImpLocRetencion.Add(retencion)
                Next
            End If

            ' Reached only when every step above has succeeded.
            oReporteXML.Exitosos += 1
        Catch ex As Exception
            ' An exception stops only this file. It is logged with the file's path, listed for
            ' crearZipXMLError, and the scan goes on.
            Utilities.RegistrarLogErrorXML(ex, rutaArchivo)
            oReporteXML.lRutaComprobanteError.Add(rutaArchivo)
        End Try
    End Sub

    ''' <summary>Lee un nodo del comprobante como T; sus elementos sin espacio de nombres toman el del nodo.</summary>
    Private Shared Function Deserializar(Of T)(ByVal nodo As XmlNode) As T
        ' The key holds the type and the node's namespace and local name, because the root
        ' attribute differs per node. The same type read from two differently named elements needs
        ' two serializers.
        Dim llave As String = GetType(T).FullName & "|" & nodo.NamespaceURI & "|" & nodo.LocalName
        Dim serializador As Xml.Serialization.XmlSerializer = Nothing
        If Not serializadores.TryGetValue(llave, serializador) Then
            Dim raiz As New Xml.Serialization.XmlRootAttribute(nodo.LocalName) With {.Namespace = nodo.NamespaceURI}
            serializador = New Xml.Serialization.XmlSerializer(GetType(T), New Xml.Serialization.XmlAttributeOverrides(), Type.EmptyTypes, raiz, nodo.NamespaceURI)
            serializadores(llave) = serializador
        End If
        ' XmlNodeReader reads only this node and its descendants, so the serializer sees the node
        ' as a whole document.
        Using lector As New XmlNodeReader(nodo)
            Return CType(serializador.Deserialize(lector), T)
        End Using
    End Function
#End Region

#Region "Catálogos"
    Private Sub CrearCatalogoEmpleados(ByVal nominas As List(Of Nomina1_2), ByVal lArchivos As List(Of WS_CuentaExpress.EntradaZip))
        Dim filas As New List(Of String)
        filas.Add(FilaCSV("NumEmpleado", "Curp", "NumSeguridadSocial", "FechaInicioRelLaboral", "TipoContrato", "TipoJornada", "TipoRegimen", "Departamento", "Puesto", "RiesgoPuesto", "PeriodicidadPago", "Banco", "CuentaBancaria", "SalarioDiarioIntegrado", "ClaveEntFed"))
        ' Employees are reduced to one per CURP, keeping the first in lNomina order, which follows
        ' the sorted file order. Receptors with a Nothing CURP share one group. At most
        ' C_LIMITE_EMPLEADOS rows follow the header.
        For Each e As ReceptorNomina1_2 In nominas.Where(Function(n) n.ReceptorNomina1_2 IsNot Nothing).Select(Function(n) n.ReceptorNomina1_2).GroupBy(Function(r) r.CURP).Select(Function(g) g.First()).Take(C_LIMITE_EMPLEADOS)
            ' Invariant culture keeps the decimal point, so 350.5 is written as "350.5" under any
            ' regional settings.
            filas.Add(FilaCSV(e.NumEmpleado, e.CURP, e.NumSeguridadSocial, e.FechaInicioRelLaboralTexto, e.TipoContrato, e.TipoJornada, e.TipoRegimen, e.Departamento, e.Puesto, e.RiesgoPuesto, e.PeriodicidadPago, e.Banco, e.CuentaBancaria, e.SalarioDiarioIntegrado.ToString(Globalization.CultureInfo.InvariantCulture), e.ClaveEntFed))
        Next
        AgregarCatalogo("Empleados.csv", filas, lArchivos)
    End Sub

    Private Sub CrearCatalogoClientes(ByVal clientes As List(Of Receptor), ByVal lArchivos As List(Of WS_CuentaExpress.EntradaZip))
        Dim filas As New List(Of String)
        filas.Add(FilaCSV("Rfc", "Nombre", "ResidenciaFiscal", "NumRegIdTrib", "UsoCFDI"))
        ' Newest clients come first, so when the C_LIMITE_CLIENTES cap applies, the oldest are
        ' dropped.
        For Each c As Receptor In clientes.OrderByDescending(Function(r) r.fechaCFDI).Take(C_LIMITE_CLIENTES)
            filas.Add(FilaCSV(c.Rfc, c.Nombre, c.ResidenciaFiscal, c.NumRegIdTrib, c.UsoCFDI))
        Next
        AgregarCatalogo("Clientes.csv", filas, lArchivos)
    End Sub

    ''' <summary>Con bCrearNoIdentificacion cada producto recibe un número nuevo: 1, 2, 3...</summary>
    Private Sub CrearCatalogoProductos(ByVal bCrearNoIdentificacion As Boolean, ByVal lArchivos As List(Of WS_CuentaExpress.EntradaZip))
        Dim filas As New List(Of String)
        filas.Add(FilaCSV("NoIdentificacion", "ClaveProdServ", "ClaveUnidad", "Unidad", "Descripcion", "ValorUnitario"))
        ' numero counts in output order, so with bCrearNoIdentificacion the newest product gets 1.
        Dim numero As Integer = 0
        For Each p As Concepto In lConcepto.OrderByDescending(Function(c) c.fechaCFDI).Take(C_LIMITE_PRODUCTOS)
            numero += 1
            filas.Add(FilaCSV(If(bCrearNoIdentificacion, numero.ToString(), p.NoIdentificacion), p.ClaveProdServ, p.ClaveUnidad, p.Unidad, p.Descripcion, p.ValorUnitario.ToString(Globalization.CultureInfo.InvariantCulture)))
        Next
        AgregarCatalogo("Productos.csv", filas, lArchivos)
    End Sub

    Private Sub CrearCatalogoImpuestos(ByVal lArchivos As List(Of WS_CuentaExpress.EntradaZip))
        Dim c As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Dim filas As New List(Of String)
        filas.Add(FilaCSV("Tipo", "Impuesto", "TipoFactor", "TasaOCuota"))
        ' Rows go in a fixed order: federal traslados, federal retenciones, local traslados, then
        ' local retenciones, each in the order first found.
        For Each t As TrasladoConcepto In lImpFedTraslado
            filas.Add(FilaCSV("Traslado federal", t.Impuesto, t.TipoFactor, t.TasaOCuota.ToString(c)))
        Next
        For Each r As RetencionConcepto In lImpFedRetencion
            filas.Add(FilaCSV("Retención federal", r.Impuesto, r.TipoFactor, r.TasaOCuota.ToString(c)))
        Next
        For Each t As TrasladoLocal In lImpLocTraslado
            ' Local taxes carry no TipoFactor, so "Tasa" is written for them.
            filas.Add(FilaCSV("Traslado local", t.ImpLocTrasladado, "Tasa", t.TasadeTraslado.ToString(c)))
        Next
        For Each r As RetencionLocal In lImpLocRetencion
            filas.Add(FilaCSV("Retención local", r.ImpLocRetenido, "Tasa", r.TasadeRetencion.ToString(c)))
        Next
        AgregarCatalogo("Impuestos.csv", filas, lArchivos)
    End Sub

    Private Shared Function FilaCSV(ByVal ParamArray campos As String()) As String
        ' Every field, header names included, passes through GenerarCampoCSV before the commas are
        ' added, so header and data rows are built the same way.
        Return String.Join(",", campos.Select(Function(campo) Utilities.GenerarCampoCSV(campo)))
    End Function

    Private Shared Sub AgregarCatalogo(ByVal nombre As String, ByVal filas As List(Of String), ByVal lArchivos As List(Of WS_CuentaExpress.EntradaZip))
        ' Rows are joined by CRLF with no trailing line break, so a header and two rows hold two
        ' CRLFs. UTF8.GetBytes adds no byte-order mark.
        lArchivos.Add(New WS_CuentaExpress.EntradaZip With {.Nombre = nombre, .Archivo = System.Text.Encoding.UTF8.GetBytes(String.Join(vbCrLf, filas))})
    End Sub

    ''' <summary>Guarda los catálogos en un zip bajo Utilities.CatalogosPath; un fallo queda en mensajeError.</summary>
    Private Function crearZipCatalogos(ByVal lArchivos As List(Of WS_CuentaExpress.EntradaZip), ByRef mensajeError As String) As Boolean
        Try
            ' CatalogosPath is joined with no separator, so it must end in one. The name holds the
            ' RFC and a timestamp to the second, so two calls within the same second write to the
            ' same file.
            Dim rutaZip As String = String.Format("{0}Catalogos_{1}_{2:yyyyMMddHHmmss}.zip", Utilities.CatalogosPath, oParametros.RFC, DateTime.Now)
            ' Disposing the zip stream finishes the archive and closes the file created for it.
            Using zip As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(File.Create(rutaZip))
                For Each entrada As WS_CuentaExpress.EntradaZip In lArchivos
                    ' An entry whose Archivo is Nothing throws here, and the catch reports it
                    ' through mensajeError.
                    zip.PutNextEntry(New ICSharpCode.SharpZipLib.Zip.ZipEntry(entrada.Nombre) With {.DateTime = DateTime.Now, .Size = entrada.Archivo.Length})
                    zip.Write(entrada.Archivo, 0, entrada.Archivo.Length)
                Next
            End Using
            Return True
        Catch ex As Exception
            mensajeError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>Pone las cifras de oReporteXML en el resumen; con mostrar en True pasa a ese paso.</summary>
    Private Sub MostrarReporte(ByVal mostrar As Boolean)
        lblTResumenTotalRes.Text = oReporteXML.TotalArchivosEncontrados.ToString()
        lblTResumenAnalizadosRes.Text = oReporteXML.Exitosos.ToString()
        lblTResumenNoCompatiblesRes.Text = oReporteXML.NoSonXML.ToString()
        lblTResumenVersionRes.Text = oReporteXML.NoSonVersion33.ToString()
        lblTResumenTimbreRes.Text = oReporteXML.NoTimbrados.ToString()
        ' The RFC figure combines files from another issuer with files that have an invalid RFC.
        lblTResumenRFCRes.Text = (oReporteXML.OtroRFC + oReporteXML.RFCNoValidos).ToString()
        ' Files that threw during analysis are counted from the error list, not from a counter.
        lblTResumenNoAnalizadosRes.Text = oReporteXML.lRutaComprobanteError.Count.ToString()
        lblRFCEncontrado.Text = oParametros.RFC
        If mostrar Then
            UiTabResumen.Selected = True
            NumPaso(3)
        End If
    End Sub
#End Region

End Class
