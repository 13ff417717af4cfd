' Part of the main form that holds its state (busy and cancel flags, web service parameters and
' response, and typed lists of receivers, concepts, taxes and payroll records), builds its
' controls and releases them on disposal.
Imports ELBEVEL.CuentaExpressDesk.CFDI3_3

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Declaraciones de Variables"
    Private IsBusy As Boolean = False
    Private IsCancel As Boolean = False

    Private oParametros As New WS_CuentaExpress.ParametrosCuentaExpress
    Private oWSRespuesta As New WS_CuentaExpress.RespuestaCtaExpress

    Private sRFCNoValido As String = ""

    'Almacenan informacion del archivo seleccionado
    Private lCliente As New List(Of Receptor)
    Private lConcepto As New List(Of Concepto)
    Private lProductosRepetidos As New List(Of ProductosRepetidos)

    Private lImpFedTraslado As New List(Of TrasladoConcepto)
    Private lImpFedRetencion As New List(Of RetencionConcepto)

    Private lImpLocTraslado As New List(Of TrasladoLocal)
    Private lImpLocRetencion As New List(Of RetencionLocal)

    Private lNomina As New List(Of Nomina1_2)
#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before anything
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and the Nothing check covers a
            ' form with no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form always disposes, even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
