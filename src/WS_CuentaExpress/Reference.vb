' Client side of a SOAP service contract. RespuestaCtaExpress is the reply type: a success flag,
' an error message and Usuario and Contrasenia strings. IServicioCuentaExpress declares the three
' operations, and ServicioCuentaExpressClient forwards each call unchanged to the channel that
' ClientBase opens. A caller builds the client from endpoint configuration or from a binding and
' address, passes a ParametrosCuentaExpress, and gets the deserialized reply back. Reply setters
' raise PropertyChanged only when the stored value changes, and unknown XML members are kept in
' ExtensionData so they survive a round trip.
Option Strict On
Option Explicit On


Namespace WS_CuentaExpress
    
    ''' <summary>
    ''' The contract name and namespace must match what the service writes, or reply elements will
    ''' not map onto this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RespuestaCtaExpress", [Namespace]:="http://schemas.datacontract.org/2004/07/ELBEVEL.V33.CFDI.Negocios")>  _
    Public Class RespuestaCtaExpress
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Binary serialization skips the extension bag; the data contract serializer fills it
        ''' through ExtensionData instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of a stream without this field succeed,
        ''' leaving the default False or Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BanderaExitoField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContraseniaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MensajeErrorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsuarioField As String
        
        ''' <summary>
        ''' Hidden from property grids because it holds raw unknown members, not user data.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BanderaExito() As Boolean
            Get
                Return Me.BanderaExitoField
            End Get
            Set
                ' A value equal to the stored one is ignored, so bindings are not refreshed
                ' needlessly.
                If (Me.BanderaExitoField.Equals(value) <> true) Then
                    Me.BanderaExitoField = value
                    Me.RaisePropertyChanged("BanderaExito")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Contrasenia() As String
            Get
                Return Me.ContraseniaField
            End Get
            Set
                ' ReferenceEquals compares instances, not text, so a new string with the same
                ' characters still raises PropertyChanged. Assigning Nothing over Nothing raises
                ' nothing.
                If (Object.ReferenceEquals(Me.ContraseniaField, value) <> true) Then
                    Me.ContraseniaField = value
                    Me.RaisePropertyChanged("Contrasenia")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MensajeError() As String
            Get
                Return Me.MensajeErrorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MensajeErrorField, value) <> true) Then
                    Me.MensajeErrorField = value
                    Me.RaisePropertyChanged("MensajeError")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Usuario() As String
            Get
                Return Me.UsuarioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UsuarioField, value) <> true) Then
                    Me.UsuarioField = value
                    Me.RaisePropertyChanged("Usuario")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only by RaisePropertyChanged, once per actual change, with the property name as
        ''' text.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' ConfigurationName is the contract name that endpoint entries in the application
    ''' configuration must use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="WS_CuentaExpress.IServicioCuentaExpress")>  _
    Public Interface IServicioCuentaExpress
        
        ''' <summary>
        ''' Action and ReplyAction are the SOAP action values sent and expected. They must match the
        ''' service's, or the call is not dispatched.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IServicioCuentaExpress/RegistrarUsuario", ReplyAction:="http://tempuri.org/IServicioCuentaExpress/RegistrarUsuarioResponse")>  _
        Function RegistrarUsuario(ByVal oParametros As ParametrosCuentaExpress) As RespuestaCtaExpress
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IServicioCuentaExpress/AgregarCatalogos", ReplyAction:="http://tempuri.org/IServicioCuentaExpress/AgregarCatalogosResponse")>  _
        Function AgregarCatalogos(ByVal oParametros As ParametrosCuentaExpress) As RespuestaCtaExpress
        
        ''' <summary>
        ''' asuntoCorreo travels as a second message part next to the parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IServicioCuentaExpress/EnviarCorreoSoporte", ReplyAction:="http://tempuri.org/IServicioCuentaExpress/EnviarCorreoSoporteResponse")>  _
        Function EnviarCorreoSoporte(ByVal oParametros As ParametrosCuentaExpress, ByVal asuntoCorreo As String) As RespuestaCtaExpress
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ServicioCuentaExpressClient
        Inherits System.ServiceModel.ClientBase(Of WS_CuentaExpress.IServicioCuentaExpress)
        Implements WS_CuentaExpress.IServicioCuentaExpress
        
        ''' <summary>
        ''' Uses the configured endpoint for this contract, so configuration must define exactly
        ''' one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The given address replaces the one in the named endpoint configuration; the binding
        ''' still comes from configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all; binding and address are supplied in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function RegistrarUsuario(ByVal oParametros As ParametrosCuentaExpress) As RespuestaCtaExpress Implements WS_CuentaExpress.IServicioCuentaExpress.RegistrarUsuario
            ' The channel opens on first use. A service fault or transport failure surfaces as an
            ' exception, not as a reply with BanderaExito False.
            Return MyBase.Channel.RegistrarUsuario(oParametros)
        End Function
        
        Public Function AgregarCatalogos(ByVal oParametros As ParametrosCuentaExpress) As RespuestaCtaExpress Implements WS_CuentaExpress.IServicioCuentaExpress.AgregarCatalogos
            Return MyBase.Channel.AgregarCatalogos(oParametros)
        End Function
        
        Public Function EnviarCorreoSoporte(ByVal oParametros As ParametrosCuentaExpress, ByVal asuntoCorreo As String) As RespuestaCtaExpress Implements WS_CuentaExpress.IServicioCuentaExpress.EnviarCorreoSoporte
            Return MyBase.Channel.EnviarCorreoSoporte(oParametros, asuntoCorreo)
        End Function
    End Class
End Namespace
