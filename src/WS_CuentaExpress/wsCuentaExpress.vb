' Defines two WCF data contracts for a request. ParametrosCuentaExpress carries identity strings,
' an email, a token and a list of EntradaZip items, and each EntradaZip pairs a byte array with a
' name. Both classes serialize under fixed contract names and namespaces. Each keeps incoming
' members it does not declare in ExtensionData, so they survive a round trip. Each raises
' PropertyChanged when a property is assigned a different reference. Callers set the properties
' and the serializer reads them; nothing here validates the values.
Imports System.Web
Imports ICSharpCode.SharpZipLib

Namespace WS_CuentaExpress

''' <summary>
''' The serializer matches the Name and Namespace on the wire exactly. Changing either means
''' elements from the other side no longer bind to these members and end up only in ExtensionData.
''' </summary>
<System.Serializable(),
 System.Diagnostics.DebuggerStepThrough(),
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="ParametrosCuentaExpress", [Namespace]:="http://schemas.datacontract.org/2004/07/ELBEVEL.V33.CFDI.Negocios")>
Public Class ParametrosCuentaExpress
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps this out of the Serializable formatters. Only the data-contract
    ''' serializer fills and writes it, through IExtensibleDataObject.
    ''' </summary>
    <System.NonSerialized()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField lets a Serializable-formatter stream that lacks this field still deserialize;
    ''' the field then stays Nothing.
    ''' </summary>
    <System.Runtime.Serialization.OptionalField()>
    Private NombreField As String

    <System.Runtime.Serialization.OptionalField()>
    Private RFCField As String

    <System.Runtime.Serialization.OptionalField()>
    Private RegimenFiscalField As String

    <System.Runtime.Serialization.OptionalField()>
    Private emailField As String

    ''' <summary>
    ''' Only reassigning lArchivos raises PropertyChanged. Adding or removing items on the list
    ''' returned by the getter changes the same list silently.
    ''' </summary>
    <System.Runtime.Serialization.OptionalField()>
    Private lArchivosField As List(Of EntradaZip)

    <System.Runtime.Serialization.OptionalField()>
    Private tokenField As String

    ''' <summary>
    ''' During deserialization the serializer stores unrecognised members here and writes them back
    ''' out on serialization. A received instance that is sent on therefore keeps that data.
    ''' </summary>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Nombre() As String
        Get
            Return Me.NombreField
        End Get
        Set(ByVal value As String)
            ' ReferenceEquals compares instances, not text. Setting Nombre to "A" and then to New
            ' String("A"c, 1) raises the event twice, while reassigning the same instance raises
            ' nothing.
            If Not Object.ReferenceEquals(Me.NombreField, value) Then
                Me.NombreField = value
                Me.RaisePropertyChanged("Nombre")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property RFC() As String
        Get
            Return Me.RFCField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(Me.RFCField, value) Then
                Me.RFCField = value
                Me.RaisePropertyChanged("RFC")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property RegimenFiscal() As String
        Get
            Return Me.RegimenFiscalField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(Me.RegimenFiscalField, value) Then
                Me.RegimenFiscalField = value
                Me.RaisePropertyChanged("RegimenFiscal")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property email() As String
        Get
            Return Me.emailField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(Me.emailField, value) Then
                Me.emailField = value
                Me.RaisePropertyChanged("email")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DataMember leaves EmitDefaultValue at its default, so a Nothing list is still written, as a
    ''' nil element.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property lArchivos() As List(Of EntradaZip)
        Get
            Return Me.lArchivosField
        End Get
        Set(ByVal value As List(Of EntradaZip))
            If Not Object.ReferenceEquals(Me.lArchivosField, value) Then
                Me.lArchivosField = value
                Me.RaisePropertyChanged("lArchivos")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property token() As String
        Get
            Return Me.tokenField
        End Get
        Set(ByVal value As String)
            If Not Object.ReferenceEquals(Me.tokenField, value) Then
                Me.tokenField = value
                Me.RaisePropertyChanged("token")
            End If
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so setters may call this
    ''' unconditionally. It is Protected so derived classes can signal their own properties.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' This contract's namespace differs from ParametrosCuentaExpress's. Items inside lArchivos are
''' written in this namespace, and the other side must use the same one.
''' </summary>
<System.Serializable(),
 System.Diagnostics.DebuggerStepThrough(),
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="EntradaZip", [Namespace]:="http://schemas.datacontract.org/2004/07/ELBEVEL.DOCDIG")>
Public Class EntradaZip
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerialized()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' The data-contract serializer writes a byte array as base64 text. The property stores the
    ''' caller's array reference, so later edits to that array show up here without any event.
    ''' </summary>
    <System.Runtime.Serialization.OptionalField()>
    Private ArchivoField() As Byte

    <System.Runtime.Serialization.OptionalField()>
    Private NombreField As String

    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Archivo() As Byte()
        Get
            Return Me.ArchivoField
        End Get
        Set(ByVal value As Byte())
            ' Arrays are also compared by reference: a new array with identical bytes still counts
            ' as a change.
            If Not Object.ReferenceEquals(Me.ArchivoField, value) Then
                Me.ArchivoField = value
                Me.RaisePropertyChanged("Archivo")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Nombre() As String
        Get
            Return Me.NombreField
        End Get
        Set(ByVal value As String)
            ' Same reference rule as ParametrosCuentaExpress.Nombre: an equal string in another
            ' instance still raises PropertyChanged.
            If Not Object.ReferenceEquals(Me.NombreField, value) Then
                Me.NombreField = value
                Me.RaisePropertyChanged("Nombre")
            End If
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' This is separate from ParametrosCuentaExpress's event. Subscribing to the parent does not
    ''' report changes made inside its EntradaZip items.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class


End Namespace
