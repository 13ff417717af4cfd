Imports System.Security.Cryptography
Imports System.Web

Imports System.ServiceModel
Imports System.Xml.Serialization

Imports Microsoft.Win32
Imports System.Security.Principal

Imports Chilkat
Imports System.ComponentModel

Imports ELBEVEL.Log
Imports ELBEVEL.CuentaExpressDesk.CFDI3_3

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents picClick As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTAdjuntarEstatus As System.Windows.Forms.Panel
    Friend WithEvents PicFI As System.Windows.Forms.PictureBox
    Friend WithEvents picFY As System.Windows.Forms.PictureBox
    Friend WithEvents PicFD As System.Windows.Forms.PictureBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents btnTCorrectoFinalizar As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblTErrorMsgEnviado As System.Windows.Forms.Label
    Friend WithEvents UiTabFinalizar As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlTpFinalizar As System.Windows.Forms.Panel
    Friend WithEvents pnlFinalizar As System.Windows.Forms.Panel
    Friend WithEvents UiButton1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnTErrorFinalizar As Janus.Windows.EditControls.UIButton

    ''' <summary>
    ''' This is a Public Const, so any assembly that reads it gets the value copied in at compile
    ''' time. Changing it only reaches those assemblies once they are rebuilt.
    ''' </summary>
    Public Const token As String = "CuentaExpress"

    ''' <summary>
    ''' There is one installer address for each suffix: FL, FI, FD and FY. These are the same
    ''' suffixes as the PicFL, PicFI, PicFD and picFY picture boxes, so keep the sets in step when
    ''' adding or dropping one.
    ''' </summary>
    Private Const urlCuentaExpressFL As String = "http://www.marca-uno.example/descargas/instalacion/Click.exe"
    Private Const urlCuentaExpressFI As String = "http://www.marca-dos.example/descargas/Instalaciones/Click.exe"
    Private Const urlCuentaExpressFD As String = "http://www.marca-tres.example/descarga/instalacion/Click.exe"
    Private Const urlCuentaExpressFY As String = "http://www.marca-cuatro.example/web/descargas/instalaciones/Click.exe"

    ''' <summary>
    ''' These portal addresses use the same four suffixes, but FY is declared before FD here. Match
    ''' them to the installer addresses by suffix, not by position.
    ''' </summary>
    Private Const urlOnLineFL As String = "https://www.portal-uno.example/CFDI33/Presentacion/Usuario/Ingreso.aspx"
    Private Const urlOnLineFI As String = "https://www.portal-dos.example/CFDI33/Presentacion/Usuario/Ingreso.aspx"
    Private Const urlOnLineFY As String = "https://www.portal-cuatro.example/CFDI33/Presentacion/Usuario/Ingreso.aspx"
    Private Const urlOnLineFD As String = "https://www.portal-tres.example/CFDI33/Presentacion/Usuario/Ingreso.aspx"

    ''' <summary>
    ''' These constants are private to frmMain and its partial parts, so changing a limit needs only
    ''' this class rebuilt. Clients and products share a ceiling of 3000, while employees stop at
    ''' 999.
    ''' </summary>
    Private Const C_LIMITE_CLIENTES As Integer = 3000
    Private Const C_LIMITE_PRODUCTOS As Integer = 3000
    Private Const C_LIMITE_EMPLEADOS As Integer = 999

    ''' <summary>
    ''' This stays Nothing until it is assigned.
    ''' </summary>
    Private oReporteXML As ReporteXML
    ''' <summary>
    ''' A DateTime field cannot be Nothing. Unassigned, it holds DateTime.MinValue, so "no date yet"
    ''' has to be checked against that value rather than with IsNothing.
    ''' </summary>
    Private fechaCFDI As DateTime

End Class
