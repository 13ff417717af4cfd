' Models hydrocarbon-income data for XmlSerializer. A root holds a version, a contract number, two
' amounts and a list of related documents, and each document carries a folio, its date and a month
' as attributes. Every value here is plain get/set storage with no checks or derived values.
Imports System.Xml.Serialization

Namespace IngresosHidrocarburos
''' <summary>
''' Version defaults to "1.0". The two Decimal attributes have no Specified flag, so both are always
''' written, as 0 when never set.
''' </summary>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class IngresosHidrocarburos
    ''' <summary>
    ''' Not created by the class, so it stays Nothing until assigned. Once assigned, each item is
    ''' written as a DocumentoRelacionado element with no wrapper.
    ''' </summary>
    Private _documentoRelacionado As System.Collections.Generic.List(Of IngresosHidrocarburosDocumentoRelacionado)
    Private _version As String = "1.0"
    Private _numeroContrato As String
    Private _contraprestacionPagadaOperador As Decimal
    Private _porcentaje As Decimal

    <System.Xml.Serialization.XmlElementAttribute("DocumentoRelacionado")> _
    Public Property DocumentoRelacionado() As System.Collections.Generic.List(Of IngresosHidrocarburosDocumentoRelacionado)
        Get
            Return Me._documentoRelacionado
        End Get
        Set(value As System.Collections.Generic.List(Of IngresosHidrocarburosDocumentoRelacionado))
            Me._documentoRelacionado = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Version() As String
        Get
            Return Me._version
        End Get
        Set(value As String)
            Me._version = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NumeroContrato() As String
        Get
            Return Me._numeroContrato
        End Get
        Set(value As String)
            Me._numeroContrato = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ContraprestacionPagadaOperador() As Decimal
        Get
            Return Me._contraprestacionPagadaOperador
        End Get
        Set(value As Decimal)
            Me._contraprestacionPagadaOperador = value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given; nothing here checks its range or ties it to
    ''' ContraprestacionPagadaOperador.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Porcentaje() As Decimal
        Get
            Return Me._porcentaje
        End Get
        Set(value As Decimal)
            Me._porcentaje = value
        End Set
    End Property
End Class

''' <summary>
''' Each instance becomes one DocumentoRelacionado element, and its ID is kept out of the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class IngresosHidrocarburosDocumentoRelacionado
    Inherits Object

    ''' <summary>
    ''' Only runs Object's constructor, so every field starts as Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Private _folioFiscalVinculado As String

    ''' <summary>
    ''' Held as a string, so unlike the expense document no date formatting or empty-date check
    ''' applies. The text is written exactly as set, and Nothing omits the attribute.
    ''' </summary>
    Private _fechaFolioFiscalVinculado As String

    Private _mes As String

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ID() As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property FolioFiscalVinculado() As String
        Get
            Return Me._folioFiscalVinculado
        End Get
        Set(value As String)
            Me._folioFiscalVinculado = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property FechaFolioFiscalVinculado() As String
        Get
            Return Me._fechaFolioFiscalVinculado
        End Get
        Set(value As String)
            Me._fechaFolioFiscalVinculado = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Mes() As String
        Get
            Return Me._mes
        End Get
        Set(value As String)
            Me._mes = value
        End Set
    End Property
End Class
End Namespace
