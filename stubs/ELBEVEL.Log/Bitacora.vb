' Stand-in for the maker's log library ELBEVEL.Log, which no registry serves: each entry is
' appended as one XML element to a file of the day in the program's Logs folder, where the
' program looks for its *.xml logs.
Imports System.IO
Imports System.Xml.Linq

Namespace ELBEVEL.Log.Bitacora
    Public Class Bitacora
        Public Sub New(operacion As String, usuario As String, mensaje As String, dato1 As String, dato2 As String)
            Me.Operacion = operacion
            Me.Usuario = usuario
            Me.Mensaje = mensaje
            Me.Dato1 = dato1
            Me.Dato2 = dato2
        End Sub

        Public Property Operacion As String
        Public Property Usuario As String
        Public Property Mensaje As String
        Public Property Dato1 As String
        Public Property Dato2 As String
        Public Property Parametro1 As String
        Public Property Parametro2 As String
        Public Property Parametro3 As String
    End Class

    Public Class LogError
        Public Sub New(ex As Exception, clase As String, metodo As String, linea As Integer)
            Excepcion = ex
            Me.Clase = clase
            Me.Metodo = metodo
            Me.Linea = linea
        End Sub

        Public Property Excepcion As Exception
        Public Property Clase As String
        Public Property Metodo As String
        Public Property Linea As Integer
        Public Property VersionAplicativo As String
        Public Property Usuario As String
        Public Property Cuenta As String
    End Class

    Public Class LogHandler
        Public Sub AppLogHandler(entrada As Bitacora)
            Escribir("Bitacora", New XElement("Bitacora",
                New XAttribute("fecha", DateTime.Now.ToString("s")),
                New XAttribute("operacion", If(entrada.Operacion, "")),
                New XAttribute("usuario", If(entrada.Usuario, "")),
                New XAttribute("mensaje", If(entrada.Mensaje, "")),
                New XAttribute("dato1", If(entrada.Dato1, "")),
                New XAttribute("dato2", If(entrada.Dato2, "")),
                New XAttribute("parametro1", If(entrada.Parametro1, "")),
                New XAttribute("parametro2", If(entrada.Parametro2, "")),
                New XAttribute("parametro3", If(entrada.Parametro3, ""))))
        End Sub

        Public Sub ErrHandler(entrada As LogError)
            Escribir("Errores", New XElement("Error",
                New XAttribute("fecha", DateTime.Now.ToString("s")),
                New XAttribute("clase", If(entrada.Clase, "")),
                New XAttribute("metodo", If(entrada.Metodo, "")),
                New XAttribute("linea", entrada.Linea),
                New XAttribute("version", If(entrada.VersionAplicativo, "")),
                New XAttribute("usuario", If(entrada.Usuario, "")),
                New XAttribute("cuenta", If(entrada.Cuenta, "")),
                New XAttribute("mensaje", If(entrada.Excepcion Is Nothing, "", entrada.Excepcion.Message)),
                New XText(If(entrada.Excepcion Is Nothing, "", entrada.Excepcion.ToString()))))
        End Sub

        Private Shared Sub Escribir(prefijo As String, entrada As XElement)
            Dim carpeta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Logs")
            Directory.CreateDirectory(carpeta)
            File.AppendAllText(Path.Combine(carpeta, String.Format("{0}_{1:yyyyMMdd}.xml", prefijo, DateTime.Now)), entrada.ToString() & Environment.NewLine)
        End Sub
    End Class
End Namespace
