Imports System.Net
Imports System.Net.Sockets

Public Class PruebasInicio
    ''' <summary>
    ''' With the default brand FL, only the FL logo shows and the Correo step hides the test panel.
    ''' </summary>
    Public Sub Inicio_muestra_bienvenida_marca_y_crea_carpetas()
        Dim f = Iniciar()
        Igual("Bienvenido", Paso(f), "paso")
        Verificar(Directory.Exists(Utilities.LogsPath) AndAlso Directory.Exists(Utilities.CatalogosPath), "carpetas creadas")
        Igual("FL", Utilities.Marca, "marca")
        Verificar(Control(f, "PicFL").Visible AndAlso Not Control(f, "PicFI").Visible AndAlso Not Control(f, "picFY").Visible, "solo el logotipo FL")
        Verificar(CType(Control(f, "picNumeroPaso"), PictureBox).Image IsNot Nothing, "número de paso")
        Clic(f, "btnTBienvenido01")
        Igual("Correo", Paso(f), "paso")
        Verificar(Not Control(f, "pnlTCorreoPruebas").Visible, "sin panel de pruebas")
    End Sub

    Public Sub Ajustes_de_marca_y_version_de_prueba()
        ' The settings change before Iniciar so the form reads them at start. Finally restores FL
        ' and False so later tests see the defaults.
        Ajuste("Marca", "FY")
        Ajuste("VersionPrueba", "True")
        Try
            Dim f = Iniciar()
            Verificar(Control(f, "picFY").Visible AndAlso Not Control(f, "PicFL").Visible AndAlso Not Control(f, "PicFD").Visible, "solo el logotipo FY")
            Clic(f, "btnTBienvenido01")
            Verificar(Control(f, "pnlTCorreoPruebas").Visible, "panel de pruebas")
            Control(f, "txtEmail").Text = "usuario@correo.com"
            ' An RFC in the wrong form marks lblRFCInvalido and keeps the flow on Correo, while a
            ' well-formed one moves it to Adjuntar.
            Control(f, "txtRFC").Text = "NOESRFC"
            Clic(f, "btnTCorreo01")
            Verificar(Control(f, "lblRFCInvalido").Visible, "RFC inválido marcado")
            Igual("Correo", Paso(f), "paso")
            Control(f, "txtRFC").Text = "AAA010101AAA"
            Clic(f, "btnTCorreo01")
            Igual("Adjuntar", Paso(f), "paso")
        Finally
            Ajuste("Marca", "FL")
            Ajuste("VersionPrueba", "False")
        End Try
    End Sub

    Public Sub Correo_requerido_y_con_formato()
        Dim f = Iniciar()
        Clic(f, "btnTBienvenido01")
        Clic(f, "btnTCorreo01")
        ' An empty address shows only the "required" label. An address whose domain part has no
        ' dot shows only the "invalid" label.
        Verificar(Control(f, "lblCorreoRequerido").Visible AndAlso Not Control(f, "lblCorreoInvalido").Visible, "correo requerido")
        Control(f, "txtEmail").Text = "usuario@sin-dominio"
        Clic(f, "btnTCorreo01")
        Verificar(Not Control(f, "lblCorreoRequerido").Visible AndAlso Control(f, "lblCorreoInvalido").Visible, "correo inválido")
        Igual("Correo", Paso(f), "paso")
        ' The surrounding spaces are trimmed before the address is stored in oParametros.email.
        Control(f, "txtEmail").Text = " usuario@correo.com "
        Clic(f, "btnTCorreo01")
        Igual("Adjuntar", Paso(f), "paso")
        Igual("usuario@correo.com", Miembro(f, "oParametros").email, "correo guardado")
    End Sub

    Public Sub MostrarError_registra_y_muestra_el_paso_de_error()
        Dim f = Iniciar()
        ' With the second argument False, MostrarError only writes the bitácora and stays on the
        ' current step. With True and an exception, it shows the Error step and the exception
        ' message goes to the Errores log.
        Llamar(f, "MostrarError", Nothing, False, "PruebaSinMostrar", "NA", "accion de prueba", "mensaje")
        Igual("Bienvenido", Paso(f), "sin mostrar")
        Verificar(LeerLogs("Bitacora").Contains("accion de prueba"), "bitácora")
        Llamar(f, "MostrarError", New InvalidOperationException("falla de prueba"), True, "PruebaMostrar", "NA", "", "")
        Igual("Error", Paso(f), "paso")
        Verificar(LeerLogs("Errores").Contains("falla de prueba"), "registro de errores")
    End Sub

    Public Sub Liga_descarga_el_instalador_y_abre_el_portal_de_la_marca()
        ' The installer comes from an HTTP server on this machine, reached through the proxy that
        ' WebClient honours; the portal is "opened" by an xdg-open that writes down its address.
        Dim carpeta = CarpetaTemporal()
        ' The fake xdg-open writes its first argument to abierto.txt. After chmod makes it
        ' executable, prepending carpeta to PATH makes it found before any system one.
        File.WriteAllText(Path.Combine(carpeta, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & Path.Combine(carpeta, "abierto.txt") & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(carpeta, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", carpeta & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' Port 0 lets the system choose a free port, which is then read from LocalEndpoint for the
        ' proxy address.
        Dim servidor As New TcpListener(IPAddress.Loopback, 0)
        servidor.Start()
        Dim solicitud As String = Nothing
        ' The thread serves exactly one connection: it keeps the request line, which through a
        ' proxy carries the absolute URL, skips the headers up to the blank line, and answers with
        ' a fixed body.
        Dim hilo As New Threading.Thread(Sub()
                                             Using cliente = servidor.AcceptTcpClient(), flujo = cliente.GetStream()
                                                 Dim lector As New StreamReader(flujo)
                                                 solicitud = lector.ReadLine()
                                                 ' In Visual Basic a Nothing string equals "", so the
                                                 ' loop also ends if the client closes the stream
                                                 ' before a blank line.
                                                 While lector.ReadLine() <> ""
                                                 End While
                                                 Dim cuerpo = Text.Encoding.ASCII.GetBytes("instalador")
                                                 Dim cabecera = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: " & cuerpo.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                                                 flujo.Write(cabecera, 0, cabecera.Length)
                                                 flujo.Write(cuerpo, 0, cuerpo.Length)
                                             End Using
                                         End Sub)
        hilo.Start()
        ' DefaultWebProxy is process-wide, so the old value is restored in Finally.
        Dim proxyAnterior = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(servidor.LocalEndpoint, IPEndPoint).Port)
        Ajuste("Marca", "FD")
        Try
            Dim f = Iniciar()
            CType(Miembro(f, "tabProcesoPasos"), TabControl).SelectedTab = CType(Miembro(f, "UiTabCorrecto"), TabPage)
            Clic(f, "btnTCorrectoLink")
            ' The 10-second timeout keeps the test from hanging. If no request arrives, solicitud
            ' stays Nothing and the check fails.
            hilo.Join(10000)
            Verificar(solicitud IsNot Nothing AndAlso solicitud.Contains("marca-tres.example/descarga/instalacion/Click.exe"), "instalador de FD: " & solicitud)
            Igual("instalador", File.ReadAllText(Utilities.UpdatePath & "Click.exe"), "descarga")
            ' The pause gives the xdg-open process time to write abierto.txt before it is read.
            Threading.Thread.Sleep(1000)
            Igual("https://www.portal-tres.example/CFDI33/Presentacion/Usuario/Ingreso.aspx", File.ReadAllText(Path.Combine(carpeta, "abierto.txt")).Trim(), "portal de FD")
        Finally
            Ajuste("Marca", "FL")
            WebRequest.DefaultWebProxy = proxyAnterior
            servidor.Stop()
        End Try
    End Sub

    Public Sub Descarga_fallida_avisa_y_no_deja_archivo()
        ' A port of this machine where nothing listens refuses the download.
        Dim libre As New TcpListener(IPAddress.Loopback, 0)
        ' Starting and then stopping the listener yields a port number that is released again, so
        ' the later connection gets refused.
        libre.Start()
        Dim puerto = CType(libre.LocalEndpoint, IPEndPoint).Port
        libre.Stop()
        ' Creating UpdatePath beforehand means a missing Fallida.exe can only come from the failed
        ' download, not from a missing folder.
        Directory.CreateDirectory(Utilities.UpdatePath)
        Dim avisos As Integer = 0
        ' A forms Timer ticks on the UI thread while the DoEvents loop below runs. Each tick
        ' closes and counts every open "¡Notificación!" window, and the test expects exactly one.
        Dim reloj As New Timer With {.Interval = 200}
        AddHandler reloj.Tick, Sub()
                                   For Each aviso In Application.OpenForms.Cast(Of Form)().Where(Function(v) v.Text = "¡Notificación!").ToList()
                                       avisos += 1
                                       aviso.Close()
                                   Next
                               End Sub
        reloj.Start()
        Try
            Dim descarga As New frmDownload With {.URL = "http://127.0.0.1:" & puerto & "/descarga/Fallida.exe"}
            descarga.Show()
            Dim limite = DateTime.Now.AddSeconds(30)
            ' Messages are pumped until the download form disposes of itself or 30 seconds pass.
            While Not descarga.IsDisposed AndAlso DateTime.Now < limite
                Application.DoEvents()
            End While
        Finally
            reloj.Stop()
        End Try
        Igual(1, avisos, "aviso del error")
        Verificar(Not File.Exists(Utilities.UpdatePath & "Fallida.exe"), "sin archivo a medias")
    End Sub

    Public Shared Function LeerLogs(prefijo As String) As String
        ' The text of every prefix_*.xml file in LogsPath is joined in no set order, which is
        ' enough because callers only use Contains.
        Return String.Join("", Directory.GetFiles(Utilities.LogsPath, prefijo & "_*.xml").Select(Function(a) File.ReadAllText(a)))
    End Function
End Class
