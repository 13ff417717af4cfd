' Runs a setup wizard over tab pages: welcome, email entry, folder analysis, catalog choice,
' summary, wait, success or error, and finish. Each button moves control forward or back by
' selecting a tab, and NumPaso updates the step image to match. The steps share state through
' oParametros, oReporteXML and oWSRespuesta: the email is stored before the folder step, and the
' service calls fill or read these later. Every web-service call goes through SinContexto, so it
' runs with no synchronization context, and the finish link picks its installer and portal
' addresses from the configured Marca.
Imports System.Security.Cryptography
Imports System.Web

Imports System.ServiceModel
Imports System.Xml.Serialization

Imports Microsoft.Win32
Imports System.Security.Principal

Imports System.ComponentModel

Imports ELBEVEL.Log
Imports ELBEVEL.CuentaExpressDesk.CFDI3_3

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents picClick As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTAdjuntarEstatus As System.Windows.Forms.Panel
    Friend WithEvents PicFI As System.Windows.Forms.PictureBox
    Friend WithEvents picFY As System.Windows.Forms.PictureBox
    Friend WithEvents PicFD As System.Windows.Forms.PictureBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents btnTCorrectoFinalizar As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblTErrorMsgEnviado As System.Windows.Forms.Label
    Friend WithEvents UiTabFinalizar As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlTpFinalizar As System.Windows.Forms.Panel
    Friend WithEvents pnlFinalizar As System.Windows.Forms.Panel
    Friend WithEvents UiButton1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnTErrorFinalizar As Janus.Windows.EditControls.UIButton

    ''' <summary>
    ''' Never sent as is: the support report sends its SHA-256 form, made by
    ''' Utilities.EncryptSha256, as oParametros.token.
    ''' </summary>
    Public Const token As String = "CuentaExpress"

    ''' <summary>
    ''' The FL address is the default; btnTCorrectoLink_Click replaces it only when Marca is exactly
    ''' FI, FD or FY.
    ''' </summary>
    Private Const urlCuentaExpressFL As String = "http://www.marca-uno.example/descargas/instalacion/Click.exe"
    Private Const urlCuentaExpressFI As String = "http://www.marca-dos.example/descargas/Instalaciones/Click.exe"
    Private Const urlCuentaExpressFD As String = "http://www.marca-tres.example/descarga/instalacion/Click.exe"
    Private Const urlCuentaExpressFY As String = "http://www.marca-cuatro.example/web/descargas/instalaciones/Click.exe"

    ''' <summary>
    ''' Chosen together with the installer address, by the same Marca value.
    ''' </summary>
    Private Const urlOnLineFL As String = "https://www.portal-uno.example/CFDI33/Presentacion/Usuario/Ingreso.aspx"
    Private Const urlOnLineFI As String = "https://www.portal-dos.example/CFDI33/Presentacion/Usuario/Ingreso.aspx"
    Private Const urlOnLineFY As String = "https://www.portal-cuatro.example/CFDI33/Presentacion/Usuario/Ingreso.aspx"
    Private Const urlOnLineFD As String = "https://www.portal-tres.example/CFDI33/Presentacion/Usuario/Ingreso.aspx"

    Private Const C_LIMITE_CLIENTES As Integer = 3000
    Private Const C_LIMITE_PRODUCTOS As Integer = 3000
    Private Const C_LIMITE_EMPLEADOS As Integer = 999

    Private oReporteXML As ReporteXML
    Private fechaCFDI As DateTime

    ''' <summary>Muestra el logotipo de la marca configurada y, en la versión de pruebas, el RFC a crear.</summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs before Marca is read, so the paths exist before any later step uses them.
        Utilities.CreatePaths()
        Utilities.Marca = System.Configuration.ConfigurationManager.AppSettings("Marca")
        ' Each picture name ends in a brand suffix, so at most one logo stays visible; with Marca
        ' "fd" PicFD shows, because case is ignored, and an empty Marca hides all four.
        For Each pic As PictureBox In {PicFL, PicFI, PicFD, picFY}
            pic.Visible = Not String.IsNullOrEmpty(Utilities.Marca) AndAlso pic.Name.EndsWith(Utilities.Marca, StringComparison.OrdinalIgnoreCase)
        Next
        ' The same setting also turns on the RFC check in btnTCorreo01_Click.
        pnlTCorreoPruebas.Visible = CBool(System.Configuration.ConfigurationManager.AppSettings("VersionPrueba"))
    End Sub

    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        UiTabBienvenido.Selected = True
        ' The wizard always opens on the welcome tab with the step 1 image.
        NumPaso(1)
    End Sub

    Private Sub btnTBienvenido01_Click(sender As Object, e As EventArgs) Handles btnTBienvenido01.Click
        UiTabCorreo.Selected = True
    End Sub

    Private Sub btnTCorreo01_Click(sender As Object, e As EventArgs) Handles btnTCorreo01.Click
        Dim correo As String = txtEmail.Text.Trim
        Dim rfc As String = txtRFC.Text.Trim
        ' All three flags are computed and shown before any return, so every failing label appears
        ' together instead of one per click.
        Dim correoRequerido As Boolean = String.IsNullOrEmpty(correo)
        Dim correoInvalido As Boolean = Not correoRequerido AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(correo, Utilities.REGEX_EMAIL)
        ' The RFC is checked only in the test version and only when typed; an empty RFC passes,
        ' and the RFC is not stored here.
        Dim rfcInvalido As Boolean = CBool(System.Configuration.ConfigurationManager.AppSettings("VersionPrueba")) AndAlso rfc <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(rfc, Utilities.REGEX_RFC)
        lblCorreoRequerido.Visible = correoRequerido
        lblCorreoInvalido.Visible = correoInvalido
        lblRFCInvalido.Visible = rfcInvalido
        If correoRequerido OrElse correoInvalido OrElse rfcInvalido Then Return

        ' Only the email goes into oParametros; the support report later reads the text box again.
        oParametros.email = correo
        UiTabAdjuntar.Selected = True
        NumPaso(2)
    End Sub

    Private Sub btnTAdjuntar01_Click(sender As Object, e As EventArgs) Handles btnTAdjuntar01.Click
        ' While an analysis runs, no second folder can be picked.
        If IsBusy Then Return
        Using dialogo As New FolderBrowserDialog
            If dialogo.ShowDialog(Me) <> DialogResult.OK Then Return
            txtTAdjuntarRuta.Text = dialogo.SelectedPath
        End Using
        ' Runs only after the dialog closes with OK; on Cancel the old path stays and nothing is
        ' analysed.
        AnalizarCarpeta(txtTAdjuntarRuta.Text)
    End Sub

    Private Sub btnCancelarAnalisis_Click(sender As Object, e As EventArgs) Handles btnCancelarAnalisis.Click
        ' The button only raises the flag; nothing here stops the analysis directly.
        IsCancel = True
    End Sub

    Private Sub btnTProductoContinuar_Click(sender As Object, e As EventArgs) Handles btnTProductoContinuar.Click
        UiTabConservar.Selected = True
    End Sub

    Private Sub btnTProductoCancelar_Click(sender As Object, e As EventArgs) Handles btnTProductoCancelar.Click, btnTResumenCancelar.Click
        ' Both cancel buttons return to the folder step and reset the step image to 2.
        UiTabAdjuntar.Selected = True
        NumPaso(2)
    End Sub

    Private Sub btnTConservar_Click(sender As Object, e As EventArgs) Handles btnTConservar.Click
        ' The two conservar buttons differ only in the Boolean passed to CrearXMLCatalogos.
        CrearXMLCatalogos(False)
    End Sub

    Private Sub btnTConservarReasignar_Click(sender As Object, e As EventArgs) Handles btnTConservarReasignar.Click
        CrearXMLCatalogos(True)
    End Sub

    Private Sub btnTResumenContinuar_Click(sender As Object, e As EventArgs) Handles btnTResumenContinuar.Click
        ' The wait tab and wait cursor are set before the calls, which then run on this same
        ' thread inside SinContexto.
        UiTabEspera.Selected = True
        Utilities.CursorWait(Me)
        SinContexto(Sub()
                        CrearCuentaWS()
                        ' The error-report email is sent only when the analysis left at least one
                        ' path in lRutaComprobanteError; with none, account creation is the only
                        ' call.
                        If oReporteXML.lRutaComprobanteError.Count > 0 Then EnviarCorreoXMLErrorWS()
                    End Sub)
    End Sub

    ''' <summary>
    ''' Calls the service without the window's synchronization context: Mono's HTTP client can resume
    ''' a call on it, and it waits for this very thread, which waits for the call.
    ''' </summary>
    Private Shared Sub SinContexto(llamada As Action)
        Dim contexto = Threading.SynchronizationContext.Current
        ' Clearing the context makes continuations of the call run without posting back to this
        ' window's thread.
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        Try
            llamada()
        Finally
            ' Restoring in Finally puts the window's context back even when the call throws.
            Threading.SynchronizationContext.SetSynchronizationContext(contexto)
        End Try
    End Sub

    Private Sub btnTExitoContinuar_Click(sender As Object, e As EventArgs) Handles btnTExitoContinuar.Click
        UiTabCorrecto.Selected = True
    End Sub

    Private Sub lnkTCorrectoCopiarUs_Click(sender As Object, e As EventArgs) Handles lnkTCorrectoCopiarUs.Click
        ' Clipboard.SetText throws on an empty string, so these links rely on the labels already
        ' holding text.
        Clipboard.SetText(lblTCorrectoUs.Text)
    End Sub

    Private Sub lnkTCorrectoCopiarCuenta_Click(sender As Object, e As EventArgs) Handles lnkTCorrectoCopiarCuenta.Click
        Clipboard.SetText(lblTCorrectoCuenta.Text)
    End Sub

    Private Sub lnkTCorrectoPass_Click(sender As Object, e As EventArgs) Handles lnkTCorrectoPass.Click
        Clipboard.SetText(lblTCorrectoPass.Text)
    End Sub

    ''' <summary>Descarga el instalador de la marca y abre su portal; ambos se eligen por el sufijo de Marca.</summary>
    Private Sub btnTCorrectoLink_Click(sender As Object, e As EventArgs) Handles btnTCorrectoLink.Click
        Dim urlInstalador As String = urlCuentaExpressFL
        Dim urlPortal As String = urlOnLineFL
        ' Select Case compares exactly: "FY" picks the FY pair, while "fy", an empty value or any
        ' other brand keeps the FL defaults, even when the logo check in frmMain_Load matched
        ' ignoring case.
        Select Case Utilities.Marca
            Case "FI"
                urlInstalador = urlCuentaExpressFI
                urlPortal = urlOnLineFI
            Case "FD"
                urlInstalador = urlCuentaExpressFD
                urlPortal = urlOnLineFD
            Case "FY"
                urlInstalador = urlCuentaExpressFY
                urlPortal = urlOnLineFY
        End Select

        ' CreateDirectory does nothing when the folder exists, so repeated clicks are harmless.
        IO.Directory.CreateDirectory(Utilities.UpdatePath)
        ' frmDownload closes and disposes itself once the download ends.
        Dim descarga As New frmDownload With {.URL = urlInstalador}
        descarga.Show(Me)
        ' Pumps messages until the download form disposes itself, so the portal opens only after
        ' the download ends and the form stays responsive meanwhile.
        While Not descarga.IsDisposed
            Utilities.DoEvents()
        End While
        Try
            Process.Start(urlPortal)
        Catch ex As Win32Exception
            ' Mono has no shell that opens an address; xdg-open opens it in the browser.
            Process.Start("xdg-open", urlPortal)
        End Try
    End Sub

    ''' <summary>Envía a soporte los registros y catálogos de hoy.</summary>
    Private Sub btnTErrorReportarProblema_Click(sender As Object, e As EventArgs) Handles btnTErrorReportarProblema.Click
        Dim funcion As String = "btnTErrorReportarProblema_Click"
        Try
            ' The same form fields are refilled on each click, so a retry sends the current email
            ' and a fresh file list.
            oParametros.token = Utilities.EncryptSha256(token)
            oParametros.email = txtEmail.Text.Trim
            oParametros.lArchivos = ObtenerArchivosParaSoporte()
            Dim servicio As New WS_CuentaExpress.ServicioCuentaExpressClient
            ' The reply is stored in oWSRespuesta, which the check below reads.
            SinContexto(Sub() oWSRespuesta = servicio.EnviarCorreoSoporte(oParametros, "CuentaExpress. Reporte de problema."))
            ' A reply without BanderaExito is logged with the service's own message, while a
            ' thrown exception is logged with the fixed text; both lead to the error tab.
            If oWSRespuesta.BanderaExito Then
                UiTabFinalizar.Selected = True
            Else
                MostrarError(Nothing, True, funcion, oParametros.email, "servicio.EnviarCorreoSoporte(oParametros)", oWSRespuesta.MensajeError)
            End If
        Catch ex As Exception
            MostrarError(ex, True, funcion, oParametros.email, "servicio.EnviarCorreoSoporte(oParametros)", "No se envió el reporte")
        End Try
    End Sub

    ''' <summary>
    ''' Registra la excepción, o la acción con su mensaje cuando no la hay; con mostrar en True pasa al
    ''' paso de error.
    ''' </summary>
    Private Sub MostrarError(ex As Exception, mostrar As Boolean, funcion As String, usuario As String, accion As String, mensaje As String)
        ' With an exception, the log gets the form name and oParametros.RFC; without one, it gets
        ' the action and message instead, with an empty last field.
        If ex IsNot Nothing Then
            Utilities.RegistrarLogError(ex, Me.Name, funcion, usuario, oParametros.RFC)
        Else
            Utilities.RegistrarLog(funcion, usuario, accion, mensaje, "")
        End If
        ' With mostrar False the problem is only logged and the current tab stays.
        If mostrar Then UiTabError.Selected = True
    End Sub

    ''' <summary>Muestra en picNumeroPaso la imagen del paso n (recursos Paso1 a Paso4).</summary>
    Private Sub NumPaso(n As Integer)
        ' The resource name is built from n, so NumPaso(2) loads "Paso2"; a name with no resource
        ' gives Nothing and clears the picture.
        picNumeroPaso.Image = CType(My.Resources.ResourceManager.GetObject("Paso" & n), Image)
    End Sub

End Class
