Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<Serializable>
Public Class SubContratacion
    ''' <summary>
    ''' CargarNominaDesdeXML renumbers this from 100 by position in the list.
    ''' </summary>
    <XmlIgnore()> Public Property ID As Integer
    <DataMember()> <XmlAttribute()> Public Property RfcLabora As String
    ''' <summary>
    ''' This is always written, even when 0, because there is no Specified member.
    ''' </summary>
    <XmlAttribute()> Public Property PorcentajeTiempo As Decimal '(xs:decimal: Tipo numérico que acepta decimales. Ej: 25.85' y con máximo 2 decimales.)'
End Class
