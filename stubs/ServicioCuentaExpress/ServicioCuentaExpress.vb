' Stand-in for the online service ServicioCuentaExpress, which can't be had here: hosts the
' program's own contract WS_CuentaExpress.IServicioCuentaExpress over basicHttpBinding on this
' machine and keeps accounts, catalogs and support mail in a folder on disk.
' Use: ServicioCuentaExpress.exe [folder] [address]
Imports System.IO
Imports System.ServiceModel
Imports System.Xml.Linq
Imports ELBEVEL.CuentaExpressDesk
Imports ELBEVEL.CuentaExpressDesk.WS_CuentaExpress

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class ServicioCuentaExpress
    Implements IServicioCuentaExpress

    Private ReadOnly carpeta As String
    Private ReadOnly tokenValido As String = Utilities.EncryptSha256(frmMain.token)

    Public Sub New(carpeta As String)
        Me.carpeta = carpeta
    End Sub

    Public Shared Sub Main(args As String())
        Dim carpeta As String = Path.GetFullPath(If(args.Length > 0, args(0), "datos"))
        Dim direccion As String = If(args.Length > 1, args(1), "http://localhost:8733/ServicioCuentaExpress")
        Dim binding As New BasicHttpBinding With {.MaxReceivedMessageSize = Integer.MaxValue, .MaxBufferSize = Integer.MaxValue}
        binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        Dim host As New ServiceHost(New ServicioCuentaExpress(carpeta), New Uri(direccion))
        host.AddServiceEndpoint(GetType(IServicioCuentaExpress), binding, "")
        host.Open()
        Console.WriteLine("ServicioCuentaExpress en {0}, datos en {1}", direccion, carpeta)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Private Function Cuenta(rfc As String) As String
        Return Path.Combine(carpeta, "cuentas", rfc)
    End Function

    Private Shared Function Respuesta(exito As Boolean, mensaje As String) As RespuestaCtaExpress
        Return New RespuestaCtaExpress With {.BanderaExito = exito, .MensajeError = mensaje}
    End Function

    Private Shared Sub GuardarArchivos(destino As String, archivos As List(Of EntradaZip))
        Directory.CreateDirectory(destino)
        For Each entrada As EntradaZip In If(archivos, New List(Of EntradaZip))
            File.WriteAllBytes(Path.Combine(destino, Path.GetFileName(entrada.Nombre)), If(entrada.Archivo, New Byte() {}))
        Next
    End Sub

    Public Function RegistrarUsuario(oParametros As ParametrosCuentaExpress) As RespuestaCtaExpress Implements IServicioCuentaExpress.RegistrarUsuario
        If oParametros.token <> tokenValido Then Return Respuesta(False, "Token inválido")
        If String.IsNullOrEmpty(oParametros.RFC) OrElse String.IsNullOrEmpty(oParametros.email) Then Return Respuesta(False, "El RFC y el correo son requeridos")
        If Directory.Exists(Cuenta(oParametros.RFC)) Then Return Respuesta(False, "0")

        Dim contrasenia As String = Guid.NewGuid().ToString("N").Substring(0, 10)
        Directory.CreateDirectory(Cuenta(oParametros.RFC))
        Dim datos As New XElement("Cuenta",
            New XAttribute("RFC", oParametros.RFC), New XAttribute("email", oParametros.email),
            New XAttribute("Nombre", If(oParametros.Nombre, "")), New XAttribute("RegimenFiscal", If(oParametros.RegimenFiscal, "")),
            New XAttribute("Usuario", oParametros.RFC), New XAttribute("Contrasenia", contrasenia))
        datos.Save(Path.Combine(Cuenta(oParametros.RFC), "cuenta.xml"))
        Dim r As RespuestaCtaExpress = Respuesta(True, "")
        r.Usuario = oParametros.RFC
        r.Contrasenia = contrasenia
        Return r
    End Function

    Public Function AgregarCatalogos(oParametros As ParametrosCuentaExpress) As RespuestaCtaExpress Implements IServicioCuentaExpress.AgregarCatalogos
        If oParametros.token <> tokenValido Then Return Respuesta(False, "Token inválido")
        If String.IsNullOrEmpty(oParametros.RFC) OrElse Not Directory.Exists(Cuenta(oParametros.RFC)) Then Return Respuesta(False, "La cuenta no existe")
        GuardarArchivos(Path.Combine(Cuenta(oParametros.RFC), "catalogos"), oParametros.lArchivos)
        Return Respuesta(True, "")
    End Function

    Public Function EnviarCorreoSoporte(oParametros As ParametrosCuentaExpress, asuntoCorreo As String) As RespuestaCtaExpress Implements IServicioCuentaExpress.EnviarCorreoSoporte
        If oParametros.token <> tokenValido Then Return Respuesta(False, "Token inválido")
        Dim correo As String = Path.Combine(carpeta, "correo", DateTime.Now.ToString("yyyyMMddHHmmssfff") & "_" & Guid.NewGuid().ToString("N").Substring(0, 6))
        GuardarArchivos(correo, oParametros.lArchivos)
        Dim mensaje As New XElement("Correo",
            New XAttribute("asunto", If(asuntoCorreo, "")), New XAttribute("email", If(oParametros.email, "")),
            New XAttribute("RFC", If(oParametros.RFC, "")))
        mensaje.Save(Path.Combine(correo, "mensaje.xml"))
        Return Respuesta(True, "")
    End Function
End Class
