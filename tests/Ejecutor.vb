Imports System.Reflection

''' <summary>
''' Runs every public Sub of the classes named Pruebas* on a Windows Forms thread and ends with the
''' line "N passed, N failed".
''' </summary>
Public Class Ejecutor
    ' PruebasInicio runs first: it changes appSettings, which can be done only until System.Web (the
    ' program's HttpUtility) takes over the configuration system.
    <STAThread>
    Public Shared Function Main(args As String()) As Integer
        Dim pasaron As Integer = 0, fallaron As Integer = 0
        For Each clase In GetType(Ejecutor).Assembly.GetTypes().Where(Function(t) t.Name.StartsWith("Pruebas")).OrderBy(Function(t) t.Name <> "PruebasInicio").ThenBy(Function(t) t.Name)
            For Each metodo In clase.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).OrderBy(Function(m) m.MetadataToken)
                If args.Length > 0 AndAlso Not (clase.Name & "." & metodo.Name).Contains(args(0)) Then Continue For
                Try
                    metodo.Invoke(Activator.CreateInstance(clase), Nothing)
                    pasaron += 1
                    Console.WriteLine("ok   {0}.{1}", clase.Name, metodo.Name)
                Catch ex As TargetInvocationException
                    fallaron += 1
                    Console.WriteLine("FAIL {0}.{1}: {2}", clase.Name, metodo.Name, ex.InnerException)
                End Try
                For Each forma As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    forma.Dispose()
                Next
            Next
        Next
        Console.WriteLine("{0} passed, {1} failed", pasaron, fallaron)
        Return If(fallaron = 0, 0, 1)
    End Function
End Class

''' <summary>Checks and access to frmMain as the user drives it.</summary>
Public Module Ayuda
    Public Sub Verificar(condicion As Boolean, mensaje As String)
        If Not condicion Then Throw New Exception(mensaje)
    End Sub

    Public Sub Igual(esperado As Object, real As Object, que As String)
        If Not Object.Equals(esperado, real) Then Throw New Exception(String.Format("{0}: se esperaba <{1}>, llegó <{2}>", que, esperado, real))
    End Sub

    ''' <summary>A private field or a WithEvents control of the form.</summary>
    Public Function Miembro(objeto As Object, nombre As String) As Object
        Dim banderas = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim campo = objeto.GetType().GetField(nombre, banderas)
        If campo IsNot Nothing Then Return campo.GetValue(objeto)
        Return objeto.GetType().GetProperty(nombre, banderas).GetValue(objeto, Nothing)
    End Function

    Public Sub Asignar(objeto As Object, nombre As String, valor As Object)
        objeto.GetType().GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(objeto, valor)
    End Sub

    Public Function Llamar(objeto As Object, nombre As String, ParamArray argumentos As Object()) As Object
        Return objeto.GetType().GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(objeto, argumentos)
    End Function

    Public Function Control(f As Form, nombre As String) As Control
        Return CType(Miembro(f, nombre), Control)
    End Function

    ''' <summary>Clicks the button as a user does: only a button that is shown can be clicked.</summary>
    Public Sub Clic(f As Form, boton As String)
        Application.DoEvents()
        CType(Miembro(f, boton), Button).PerformClick()
        Application.DoEvents()
    End Sub

    Public Function Paso(f As Form) As String
        Return CType(Miembro(f, "tabProcesoPasos"), TabControl).SelectedTab.Text
    End Function

    ''' <summary>Starts the main window as the program does and waits for it to show.</summary>
    Public Function Iniciar() As frmMain
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Changes an appSettings value of the running program (in Mono's loaded configuration).</summary>
    Public Sub Ajuste(clave As String, valor As String)
        Dim sistema = GetType(Configuration.ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim configuracion = CType(sistema.GetType().GetProperty("Configuration", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(sistema, Nothing), Configuration.Configuration)
        configuracion.AppSettings.Settings(clave).Value = valor
    End Sub

    Public Function CarpetaTemporal() As String
        Dim ruta = Path.Combine(Path.GetTempPath(), "cuentaexpress_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(ruta)
        Return ruta
    End Function
End Module
