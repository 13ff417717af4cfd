Imports System.IO
Imports System.Net

Public Class frmDownload

   Public Property URL As String = ""

   Private Sub frmDownload_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
      Try
         ' Nothing is inserted between the two parts, so UpdatePath must end with a separator.
         Dim FileName As String = String.Format("{0}{1}", Utilities.UpdatePath, System.IO.Path.GetFileName(URL))
         Dim webClient As New WebClient
         Dim terminada As Boolean = False
         Dim errorDescarga As Exception = Nothing
         AddHandler webClient.DownloadProgressChanged, AddressOf DownloadProgressChanged
         AddHandler webClient.DownloadFileCompleted, Sub(s, ev)
                                                        errorDescarga = ev.Error
                                                        terminada = True
                                                     End Sub
         webClient.DownloadFileAsync(New Uri(URL), FileName)
         ' Pumping messages lets progress events reach the bar while the download runs; the form
         ' closes only once the completed event has told how the download ended.
         While Not terminada
            Utilities.DoEvents()
         End While
         ' A failed download leaves no partial file and is reported below.
         If errorDescarga IsNot Nothing Then
            File.Delete(FileName)
            Throw errorDescarga
         End If

      Catch ex As Exception
         Utilities.ErrHandler(ex, "")

      Finally
         Me.Close()
         MyBase.Dispose()

      End Try

   End Sub

   Private Sub DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
      Me.prgBar1.Value = e.ProgressPercentage
      Utilities.DoEvents()
   End Sub

   Private Sub frmDownload_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

   End Sub
End Class
