Imports System
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' Only the three string attributes reach the XML. A null attribute is left out of the output.
''' </summary>
<Serializable()> _
Public Class Leyenda
    ''' <summary>
    ''' ID is excluded from the XML, so it is lost after writing and reading back.
    ''' </summary>
    <XmlIgnore()> Public Property ID As String
    ''' Expresa la citación de la norma aplicable y deberá expresar la referencia completa de ubicación dentro de la misma hasta, en su
    ''' caso, el inciso que corresponda. El llenado es opcional. Por ejemplo: “Disposición Adicional Primera, fracción V, del CFF”
    <DataMember()> _
    <XmlAttribute("disposicionFiscal")> _
    Public Property disposicionFiscal As String

    ''' Opcional: En caso de que se requiera más espacio en la propiedad DispFiscal (http://dof.gob.mx/nota_detalle.php?codigo=5493482&fecha=29/12/2016), “Disposición Adicional Primera, fracción V, del CFF”
    <DataMember()> _
    <XmlAttribute("norma")> _
    Public Property norma As String

    <DataMember()> _
    <XmlAttribute("textoLeyenda")> _
    Public Property textoLeyenda As String

End Class
