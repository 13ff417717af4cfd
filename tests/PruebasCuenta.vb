Imports System.Reflection

Public Class PruebasCuenta
    ''' <summary>Starts the service stand-in on the address of the program's configuration.</summary>
    Private Shared Function IniciarServicio(datos As String) As Process
        ' The service runs under mono with the data folder as its argument. Redirecting stdout is
        ' what allows ReadLine to block until the service prints its first line, which is used as
        ' the ready signal.
        Dim inicio As New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}""", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServicioCuentaExpress.exe"), datos)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim servicio = Process.Start(inicio)
        servicio.StandardOutput.ReadLine()
        Return servicio
    End Function

    ''' <summary>
    ''' The e-mail is filled in before the analysis because the later steps send mail to it.
    ''' </summary>
    Private Shared Function Analizar(Optional conError As Boolean = False) As frmMain
        Dim carpeta = CarpetaTemporal()
        Escribir(carpeta, "a.xml")
        If conError Then Escribir(carpeta, "g_error.xml", fecha:="no es fecha")
        Dim f = Iniciar()
        Control(f, "txtEmail").Text = "usuario@correo.com"
        f.AnalizarCarpeta(carpeta)
        Return f
    End Function

    Private Shared Sub ClicLiga(f As Form, liga As String)
        ' OnClick is protected on Control, so reflection with NonPublic and Instance is used to
        ' raise the link's Click from outside the form.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Control(f, liga), {EventArgs.Empty})
    End Sub

    Private Shared Function Correos(datos As String) As List(Of String)
        ' Each sent mail is a subfolder of "correo". Sorting them by name gives a stable order,
        ' and a missing folder means no mail was sent.
        If Not Directory.Exists(Path.Combine(datos, "correo")) Then Return New List(Of String)
        Return Directory.GetDirectories(Path.Combine(datos, "correo")).OrderBy(Function(d) d).ToList()
    End Function

    Public Sub Cuenta_nueva_y_despues_actualizada_con_sus_catalogos()
        Dim datos = CarpetaTemporal()
        Dim servicio = IniciarServicio(datos)
        Try
            Dim f = Analizar(conError:=True)
            Igual("Resumen", Paso(f), "paso")
            Clic(f, "btnTResumenContinuar")
            Igual("Exito", Paso(f), "paso")
            ' The service stores each account under cuentas, in a folder named after the issuer
            ' RFC.
            Dim cuenta = Path.Combine(datos, "cuentas", EMISOR)
            Dim contrasenia = Control(f, "lblTCorrectoPass").Text
            Verificar(File.ReadAllText(Path.Combine(cuenta, "cuenta.xml")).Contains("Contrasenia=""" & contrasenia & """") AndAlso contrasenia <> "", "contraseña de la cuenta")
            ' There are only three catalogues because the invoice has no payroll data, so
            ' Empleados.csv is not saved.
            Igual("Clientes.csv,Impuestos.csv,Productos.csv", String.Join(",", Directory.GetFiles(Path.Combine(cuenta, "catalogos")).Select(Function(a) Path.GetFileName(a)).OrderBy(Function(a) a)), "catálogos guardados")

            ' Single requires exactly one mail: the exceptions mail caused by g_error.xml.
            Dim correo = Correos(datos).Single()
            Verificar(File.ReadAllText(Path.Combine(correo, "mensaje.xml")).Contains("CuentaExpress. Excepciones de facturas."), "correo de excepciones")
            Verificar(File.Exists(Path.Combine(correo, "Log_errorXML.xml")) AndAlso File.Exists(Path.Combine(correo, "Informacion")), "archivos del correo")

            Clic(f, "btnTExitoContinuar")
            Igual("Correcto", Paso(f), "paso")
            ' Each pair is "link:label". Clicking the link must leave that label's text on the
            ' clipboard.
            For Each par In {"lnkTCorrectoCopiarUs:lblTCorrectoUs", "lnkTCorrectoCopiarCuenta:lblTCorrectoCuenta", "lnkTCorrectoPass:lblTCorrectoPass"}
                ClicLiga(f, par.Split(":"c)(0))
                Igual(Control(f, par.Split(":"c)(1)).Text, Clipboard.GetText(), par)
            Next
            Igual(EMISOR, Control(f, "lblTCorrectoUs").Text, "usuario")

            ' The catalogues are deleted, then the same issuer is analysed again. The service then
            ' updates the existing account, shows no password and saves the catalogues again.
            Directory.Delete(Path.Combine(cuenta, "catalogos"), True)
            Dim g = Analizar()
            Clic(g, "btnTResumenContinuar")
            Igual("Exito", Paso(g), "paso")
            Clic(g, "btnTExitoContinuar")
            Verificar(Control(g, "lblTCorrectoTitulo").Text.Contains("actualizado"), "cuenta actualizada")
            Verificar(Not Control(g, "lblTCorrectoPass").Visible, "sin contraseña")
            Igual(EMISOR, Control(g, "lblTCorrectoUs").Text, "el RFC como usuario")
            Igual(3, Directory.GetFiles(Path.Combine(cuenta, "catalogos")).Length, "catálogos guardados otra vez")
        Finally
            ' The service is killed in Finally so it never outlives a failed assertion.
            servicio.Kill()
        End Try
    End Sub

    Public Sub Sin_servicio_paso_de_error_y_reporte_del_problema()
        Dim f = Analizar()
        Clic(f, "btnTResumenContinuar")
        ' Without a running service, continuing goes to the Error step, and the report button
        ' stays on Error until the service is started.
        Igual("Error", Paso(f), "paso")
        Clic(f, "btnTErrorReportarProblema")
        Igual("Error", Paso(f), "sin servicio el reporte no sale")

        Dim datos = CarpetaTemporal()
        Dim servicio = IniciarServicio(datos)
        Try
            Clic(f, "btnTErrorReportarProblema")
            Igual("Finalizar", Paso(f), "paso")
            Dim correo = Correos(datos).Single()
            Verificar(File.ReadAllText(Path.Combine(correo, "mensaje.xml")).Contains("usuario@correo.com"), "correo del usuario")
            ' The report mail must carry the error logs and the catalogue zips as files named
            ' Errores_*.xml and Catalogos_*.zip.
            Verificar(Directory.GetFiles(correo, "Errores_*.xml").Any() AndAlso Directory.GetFiles(correo, "Catalogos_*.zip").Any(), "registros y catálogos de hoy")
        Finally
            servicio.Kill()
        End Try
    End Sub
End Class
