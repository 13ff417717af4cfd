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
        Dim lstEntradaZip As New List(Of WS_CuentaExpress.EntradaZip)

        Try
            Dim Origen As FileStream

            'AGREGAR EL LOG DE EXCEPCIONES
            Dim directorio As New System.IO.DirectoryInfo(Utilities.LogsPath)
            Dim ArchivosXML As List(Of FileInfo)
            ArchivosXML = directorio.GetFiles("*.xml").ToList()

            'Obtener la ruta del archivo Log_errorXML.xml
            Dim rutaLogXML As String = String.Format("{0}\Logs\Log_errorXML.xml", Utilities.AppPath)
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
            Dim filelocation As String
            Dim sZipFileName = rutazip
            Dim fs As FileStream = File.Create(sZipFileName)
            Dim oStream As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(fs)
            Dim buffer As Byte()
            Dim ooEntry As ICSharpCode.SharpZipLib.Zip.ZipEntry

            'Agregar los archivos XML que se tengan error.
            For Each rutaComprobanteError As String In oReporteXML.lRutaComprobanteError
                filelocation = rutaComprobanteError

                Origen = File.OpenRead(filelocation)
                buffer = New Byte(CInt(Origen.Length - 1)) {}
                Origen.Read(buffer, 0, buffer.Length)
                Origen.Dispose()

                'Crear el objeto de la entrada del Zip.
                ooEntry = New ICSharpCode.SharpZipLib.Zip.ZipEntry(filelocation.Split("\"c).Last)
                ooEntry.DateTime = DateTime.Now
                ooEntry.Size = buffer.Length

                'Agregar el archivo al Zip.
                oStream.PutNextEntry(ooEntry)
                oStream.Write(buffer, 0, buffer.Length)
            Next
            ' Finish writes the zip's central directory and Close also closes fs. The file must be
            ' complete and released before it is read back below.
            oStream.Finish()
            oStream.Close()

            Origen = File.OpenRead(sZipFileName)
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
            lstEntradaZip = Nothing
        End Try

        Return lstEntradaZip
    End Function

    ''' <summary> Obtiene todos los archivos creados el dia de hoy, para ser enviados al soporte tecnico para su revisíón en caso de algún error </summary>
    Private Function ObtenerArchivosParaSoporte() As List(Of WS_CuentaExpress.EntradaZip)
        Dim lstEntradas As New List(Of WS_CuentaExpress.EntradaZip)
        Dim oEntradaZip As New WS_CuentaExpress.EntradaZip

        'Logs
        Dim Origen As FileStream
        Dim diLogs = New System.IO.DirectoryInfo(Utilities.LogsPath)
        Dim fiAllLogs As FileInfo() = diLogs.GetFiles("*.xml")
        For Each fiLogs As FileInfo In fiAllLogs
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


        'Catalogos
        Dim CatalogoFolder = New System.IO.DirectoryInfo(Utilities.CatalogosPath)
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

        Return lstEntradas
    End Function

    ''' <summary>
    ''' Does nothing and returns False when oParametros.RFC is empty, but the report is still shown.
    ''' Each call replaces oParametros.lArchivos, so archives from an earlier call are dropped.
    ''' </summary>
    Public Function CrearXMLCatalogos(ByVal bCrearNoIdentificacion As Boolean) As Boolean
        Dim mensajeError As String = ""
        Dim funcion As String = "CrearXMLCatalogos"
        Dim bExito As Boolean = False
        Try
            If Not String.IsNullOrEmpty(oParametros.RFC) Then
                oParametros.lArchivos = New List(Of WS_CuentaExpress.EntradaZip)
                ' A catalog is built only for lists that exist and have items.
                If lNomina IsNot Nothing AndAlso lNomina.Count > 0 Then
                    CrearCatalogoEmpleados(lNomina, oParametros.lArchivos)
                    Utilities.RegistrarLog(funcion, "NA", "CrearCatalogoEmpleados(lNomina, oParametros.lArchivos)", lNomina.Count.ToString & " empleados encontrados.", "")
                End If

                If lCliente IsNot Nothing AndAlso lCliente.Count > 0 Then
                    CrearCatalogoClientes(lCliente, oParametros.lArchivos)
                    Utilities.RegistrarLog(funcion, "NA", "CrearCatalogoClientes(lCliente, oParametros.lArchivos)", lCliente.Count.ToString & " clientes encontrados.", "")
                End If

                If lConcepto IsNot Nothing AndAlso lConcepto.Count > 0 Then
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


                crearZipCatalogos(oParametros.lArchivos, mensajeError)
                MostrarError(Nothing, False, funcion, "NA", "crearZipCatalogos(oParametros.lArchivos, mensajeError)", "")
                bExito = True
            End If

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

            Dim servicio As New WS_CuentaExpress.ServicioCuentaExpressClient

            prgBarTEspera.Value = 30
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
                oParametros.RFC = txtRFC.Text
            End If

            ' When zipping fails, this is Nothing and the request is sent with no files.
            oParametros.lArchivos = crearZipXMLError()

            Dim servicio As New WS_CuentaExpress.ServicioCuentaExpressClient
            oWSRespuesta = servicio.EnviarCorreoSoporte(oParametros, "CuentaExpress. Excepciones de facturas.")
            If oWSRespuesta.BanderaExito Then
                Utilities.RegistrarLog(funcion, oParametros.email, "servicio.EnviarCorreoSoporte(oParametros)", "Marca:" & Utilities.Marca, "")
            Else
                Utilities.RegistrarLog(funcion, oParametros.RFC, "servicio.AgregarCatalogos(oParametros)", "No se agregaron los catalogos", "")
            End If
        Catch ex As Exception
            MostrarError(ex, False, funcion, oParametros.RFC, "servicio.RegistrarUsuario(oParametros)", "No se agregaro la cuenta")
        Finally
            Utilities.CursorDefault(Me)
        End Try
    End Sub

#End Region


End Class
