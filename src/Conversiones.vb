''' <summary>
''' Converts loosely typed values to trimmed strings or dates, returning a fallback instead of
''' throwing when the input is null, DBNull, empty or unconvertible; Warning is an exception that
''' carries only a message.
''' </summary>
Public Class Warning
   Inherits System.Exception
   Sub New(ByVal message As String)
      MyBase.New(message)
   End Sub
End Class

Friend Module Conversiones
   Public Const ESTR As String = ""

   Public Function CStr2(obj As Object, Optional returnValue As String = Conversiones.ESTR) As String
      Try
         If obj Is Nothing Then Return returnValue
         ' Guid is checked before CStr, which cannot convert it and would otherwise send the call
         ' to the catch fallback.
         If TypeOf obj Is System.Guid Then Return obj.ToString
         If obj Is DBNull.Value Then Return returnValue
         If String.IsNullOrEmpty(CStr(obj)) Then
            Return returnValue
         Else
            ' Whitespace-only input such as "  " passes the empty check and comes back as "", not
            ' returnValue.
            Return CStr(obj).Trim
         End If
      Catch ex As Exception
         Return returnValue
      End Try

   End Function

   Public Function CDate2(obj As Object) As Date
      Try
         ' Nothing here is the default Date, 1 January of year 1, not a null.
         If obj Is Nothing Then Return Nothing
         If String.IsNullOrEmpty(CStr(obj)) Then Return Nothing
         Return CDate(obj)
      Catch ex As Exception
         Return Nothing
      End Try
   End Function
End Module
