' Holds an OrigenRecurso attribute and an optional MontoRecursoPropio amount. XmlSerializer writes
' the amount only while MontoRecursoPropioSpecified is True.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
<Serializable()>
Public Class EntidadSNCF
    <DataMember()> <XmlAttribute()> Public Property OrigenRecurso As String
    Private _MontoRecursoPropio As Decimal
    <XmlAttribute()> Public Property MontoRecursoPropio As Decimal
        Get
            Return _MontoRecursoPropio
        End Get
        Set(value As Decimal)
            ' Utilities.DEFAULT_DECIMAL resets the amount and clears the flag. Any other negative
            ' value is ignored.
            If value = Utilities.DEFAULT_DECIMAL Then
                _MontoRecursoPropio = Utilities.DEFAULT_DECIMAL
                MontoRecursoPropioSpecified = False
                Return
            End If
            If value < 0 Then Return
            _MontoRecursoPropio = value
            MontoRecursoPropioSpecified = True
        End Set
    End Property
    <XmlIgnore()> Public MontoRecursoPropioSpecified As Boolean = 0
    Public Sub New()
        ' Writes -1 straight into the field and bypasses the setter, so the flag stays False until
        ' an amount is assigned.
        _MontoRecursoPropio = -1D
    End Sub
End Class
