Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblCorreoRequerido = New System.Windows.Forms.Label()
        Me.prgBar1 = New Janus.Windows.EditControls.UIProgressBar()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.RibbonContextMenu1 = New Janus.Windows.Ribbon.RibbonContextMenu(Me.components)
        Me.PnlPrincipal = New System.Windows.Forms.Panel()
        Me.pnlProceso = New System.Windows.Forms.Panel()
        Me.tabProcesoPasos = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabBienvenido = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpBienvenido = New System.Windows.Forms.Panel()
        Me.pnlTBienvenido = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.btnTBienvenido01 = New Janus.Windows.EditControls.UIButton()
        Me.lblTBienvenido02 = New System.Windows.Forms.Label()
        Me.lblTBienvenido03 = New System.Windows.Forms.Label()
        Me.lblTBienvenido01 = New System.Windows.Forms.Label()
        Me.UiTabCorreo = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpCorreo = New System.Windows.Forms.Panel()
        Me.pnlTCorreo = New System.Windows.Forms.Panel()
        Me.lblCorreosDiferentes = New System.Windows.Forms.Label()
        Me.lblConfCorreoRequerido = New System.Windows.Forms.Label()
        Me.lblConfCorreoInvalido = New System.Windows.Forms.Label()
        Me.txtConfEmail = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlTCorreoPruebas = New System.Windows.Forms.Panel()
        Me.lblTCorreo04 = New System.Windows.Forms.Label()
        Me.lblRFCInvalido = New System.Windows.Forms.Label()
        Me.txtRFC = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.lblCorreoInvalido = New System.Windows.Forms.Label()
        Me.btnTCorreo01 = New Janus.Windows.EditControls.UIButton()
        Me.txtEmail = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.lblTCorreo02 = New System.Windows.Forms.Label()
        Me.lblTCorreo01 = New System.Windows.Forms.Label()
        Me.UiTabAdjuntar = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpAdjuntar = New System.Windows.Forms.Panel()
        Me.pnlTAdjuntar = New System.Windows.Forms.Panel()
        Me.pnlTAdjuntarEstatus = New System.Windows.Forms.Panel()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.lblTAdjuntar03 = New System.Windows.Forms.Label()
        Me.btnCancelarAnalisis = New Janus.Windows.EditControls.UIButton()
        Me.btnTAdjuntar01 = New Janus.Windows.EditControls.UIButton()
        Me.txtTAdjuntarRuta = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.lblTAdjuntar02 = New System.Windows.Forms.Label()
        Me.lblTAdjuntar01 = New System.Windows.Forms.Label()
        Me.UiTabProducto = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpProducto = New System.Windows.Forms.Panel()
        Me.pnlTProducto = New System.Windows.Forms.Panel()
        Me.pnlTProducto02 = New System.Windows.Forms.Panel()
        Me.txtTProductoProdIguales = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.pnlTProducto03 = New System.Windows.Forms.Panel()
        Me.btnTProductoContinuar = New Janus.Windows.EditControls.UIButton()
        Me.btnTProductoCancelar = New Janus.Windows.EditControls.UIButton()
        Me.pnlTProducto01 = New System.Windows.Forms.Panel()
        Me.lblTProducto01 = New System.Windows.Forms.Label()
        Me.lblTProducto02 = New System.Windows.Forms.Label()
        Me.UiTabConservar = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpConservar = New System.Windows.Forms.Panel()
        Me.pnlTConservar = New System.Windows.Forms.Panel()
        Me.btnTConservarReasignar = New Janus.Windows.EditControls.UIButton()
        Me.btnTConservar = New Janus.Windows.EditControls.UIButton()
        Me.lblTConservar03 = New System.Windows.Forms.Label()
        Me.lblTConservar02 = New System.Windows.Forms.Label()
        Me.lblTConservar01 = New System.Windows.Forms.Label()
        Me.UiTabResumen = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpResumen = New System.Windows.Forms.Panel()
        Me.pnlTResumen = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnTResumenCancelar = New Janus.Windows.EditControls.UIButton()
        Me.btnTResumenContinuar = New Janus.Windows.EditControls.UIButton()
        Me.pnlTResumen08 = New System.Windows.Forms.Panel()
        Me.lblTResumenAnalizados = New System.Windows.Forms.Label()
        Me.lblTResumenAnalizadosRes = New System.Windows.Forms.Label()
        Me.pnlTResumen07 = New System.Windows.Forms.Panel()
        Me.lblTResumenNoCompatibles = New System.Windows.Forms.Label()
        Me.lblTResumenNoCompatiblesRes = New System.Windows.Forms.Label()
        Me.pnlTResumen06 = New System.Windows.Forms.Panel()
        Me.lblTResumenVersion = New System.Windows.Forms.Label()
        Me.lblTResumenVersionRes = New System.Windows.Forms.Label()
        Me.pnlTResumen05 = New System.Windows.Forms.Panel()
        Me.lblTResumenTimbre = New System.Windows.Forms.Label()
        Me.lblTResumenTimbreRes = New System.Windows.Forms.Label()
        Me.pnlTResumen04 = New System.Windows.Forms.Panel()
        Me.lblTResumenRFC = New System.Windows.Forms.Label()
        Me.lblTResumenRFCRes = New System.Windows.Forms.Label()
        Me.pnlTResumen03 = New System.Windows.Forms.Panel()
        Me.lblTResumenNoAnalizados = New System.Windows.Forms.Label()
        Me.lblTResumenNoAnalizadosRes = New System.Windows.Forms.Label()
        Me.pnlTResumen02 = New System.Windows.Forms.Panel()
        Me.lblTResumenTotal = New System.Windows.Forms.Label()
        Me.lblTResumenTotalRes = New System.Windows.Forms.Label()
        Me.pnlTResumen01 = New System.Windows.Forms.Panel()
        Me.lblTResumen01 = New System.Windows.Forms.Label()
        Me.lblTResumen02 = New System.Windows.Forms.Label()
        Me.lblRFCEncontrado = New System.Windows.Forms.Label()
        Me.UiTabEspera = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpEspera = New System.Windows.Forms.Panel()
        Me.pnlTEspera = New System.Windows.Forms.Panel()
        Me.lblEstatusEspera = New System.Windows.Forms.Label()
        Me.prgBarTEspera = New Janus.Windows.EditControls.UIProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UiTabExito = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpExito = New System.Windows.Forms.Panel()
        Me.pnlTExito = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTExito01 = New System.Windows.Forms.Label()
        Me.picTExito01 = New System.Windows.Forms.PictureBox()
        Me.btnTExitoContinuar = New Janus.Windows.EditControls.UIButton()
        Me.lblTExito02 = New System.Windows.Forms.Label()
        Me.UiTabCorrecto = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpCorrecto = New System.Windows.Forms.Panel()
        Me.pnlTCorrecto = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.btnTCorrectoFinalizar = New Janus.Windows.EditControls.UIButton()
        Me.btnTCorrectoLink = New Janus.Windows.EditControls.UIButton()
        Me.picTCorrecto01 = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblTCorrectoTitulo = New System.Windows.Forms.Label()
        Me.lblTCorrecto02 = New System.Windows.Forms.Label()
        Me.lnkTCorrectoPass = New System.Windows.Forms.LinkLabel()
        Me.lblTCorrectoPass = New System.Windows.Forms.Label()
        Me.lblTCorrectoContrasenia = New System.Windows.Forms.Label()
        Me.lnkTCorrectoCopiarCuenta = New System.Windows.Forms.LinkLabel()
        Me.lblTCorrectoCuenta = New System.Windows.Forms.Label()
        Me.lblTCorrecto05 = New System.Windows.Forms.Label()
        Me.lnkTCorrectoCopiarUs = New System.Windows.Forms.LinkLabel()
        Me.lblTCorrectoUs = New System.Windows.Forms.Label()
        Me.TCorrecto03 = New System.Windows.Forms.Label()
        Me.UiTabError = New Janus.Windows.UI.Tab.UITabPage()
        Me.PnlTpError = New System.Windows.Forms.Panel()
        Me.PnlTError = New System.Windows.Forms.Panel()
        Me.lblTErrorMsgEnviado = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnTErrorFinalizar = New Janus.Windows.EditControls.UIButton()
        Me.btnTErrorReportarProblema = New Janus.Windows.EditControls.UIButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblTError01 = New System.Windows.Forms.Label()
        Me.lblTErrorRepError = New System.Windows.Forms.Label()
        Me.picTError01 = New System.Windows.Forms.PictureBox()
        Me.UiTabFinalizar = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTpFinalizar = New System.Windows.Forms.Panel()
        Me.pnlFinalizar = New System.Windows.Forms.Panel()
        Me.UiButton1 = New Janus.Windows.EditControls.UIButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.picNumeroPaso = New System.Windows.Forms.PictureBox()
        Me.pnlBienvenido = New System.Windows.Forms.Panel()
        Me.lblBienvenido = New System.Windows.Forms.Label()
        Me.pnlProductoMarca = New System.Windows.Forms.Panel()
        Me.PicFI = New System.Windows.Forms.PictureBox()
        Me.picFY = New System.Windows.Forms.PictureBox()
        Me.PicFD = New System.Windows.Forms.PictureBox()
        Me.PicFL = New System.Windows.Forms.PictureBox()
        Me.picClick = New System.Windows.Forms.PictureBox()
        Me.PnlPrincipal.SuspendLayout()
        Me.pnlProceso.SuspendLayout()
        CType(Me.tabProcesoPasos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProcesoPasos.SuspendLayout()
        Me.UiTabBienvenido.SuspendLayout()
        Me.pnlTpBienvenido.SuspendLayout()
        Me.pnlTBienvenido.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabCorreo.SuspendLayout()
        Me.pnlTpCorreo.SuspendLayout()
        Me.pnlTCorreo.SuspendLayout()
        Me.pnlTCorreoPruebas.SuspendLayout()
        Me.UiTabAdjuntar.SuspendLayout()
        Me.pnlTpAdjuntar.SuspendLayout()
        Me.pnlTAdjuntar.SuspendLayout()
        Me.pnlTAdjuntarEstatus.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabProducto.SuspendLayout()
        Me.pnlTpProducto.SuspendLayout()
        Me.pnlTProducto.SuspendLayout()
        Me.pnlTProducto02.SuspendLayout()
        CType(Me.txtTProductoProdIguales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTProducto03.SuspendLayout()
        Me.pnlTProducto01.SuspendLayout()
        Me.UiTabConservar.SuspendLayout()
        Me.pnlTpConservar.SuspendLayout()
        Me.pnlTConservar.SuspendLayout()
        Me.UiTabResumen.SuspendLayout()
        Me.pnlTpResumen.SuspendLayout()
        Me.pnlTResumen.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pnlTResumen08.SuspendLayout()
        Me.pnlTResumen07.SuspendLayout()
        Me.pnlTResumen06.SuspendLayout()
        Me.pnlTResumen05.SuspendLayout()
        Me.pnlTResumen04.SuspendLayout()
        Me.pnlTResumen03.SuspendLayout()
        Me.pnlTResumen02.SuspendLayout()
        Me.pnlTResumen01.SuspendLayout()
        Me.UiTabEspera.SuspendLayout()
        Me.pnlTpEspera.SuspendLayout()
        Me.pnlTEspera.SuspendLayout()
        Me.UiTabExito.SuspendLayout()
        Me.pnlTpExito.SuspendLayout()
        Me.pnlTExito.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picTExito01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabCorrecto.SuspendLayout()
        Me.pnlTpCorrecto.SuspendLayout()
        Me.pnlTCorrecto.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.picTCorrecto01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.UiTabError.SuspendLayout()
        Me.PnlTpError.SuspendLayout()
        Me.PnlTError.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.picTError01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabFinalizar.SuspendLayout()
        Me.pnlTpFinalizar.SuspendLayout()
        Me.pnlFinalizar.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.picNumeroPaso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBienvenido.SuspendLayout()
        Me.pnlProductoMarca.SuspendLayout()
        CType(Me.PicFI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCorreoRequerido
        '
        Me.lblCorreoRequerido.AutoSize = True
        Me.lblCorreoRequerido.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorreoRequerido.ForeColor = System.Drawing.Color.Red
        Me.lblCorreoRequerido.Location = New System.Drawing.Point(517, 83)
        Me.lblCorreoRequerido.Name = "lblCorreoRequerido"
        Me.lblCorreoRequerido.Size = New System.Drawing.Size(19, 27)
        Me.lblCorreoRequerido.TabIndex = 3
        Me.lblCorreoRequerido.Text = "*"
        Me.lblCorreoRequerido.Visible = False
        '
        'prgBar1
        '
        Me.prgBar1.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.prgBar1.Font = New System.Drawing.Font("PT Sans", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prgBar1.Location = New System.Drawing.Point(50, 48)
        Me.prgBar1.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.prgBar1.Name = "prgBar1"
        Me.prgBar1.ShowPercentage = True
        Me.prgBar1.Size = New System.Drawing.Size(497, 24)
        Me.prgBar1.TabIndex = 1
        Me.prgBar1.UseThemes = False
        Me.prgBar1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("PT Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.Location = New System.Drawing.Point(56, 16)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(71, 24)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Estatus:"
        '
        'RibbonContextMenu1
        '
        Me.RibbonContextMenu1.Name = "RibbonContextMenu1"
        '
        'PnlPrincipal
        '
        Me.PnlPrincipal.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PnlPrincipal.Controls.Add(Me.pnlProceso)
        Me.PnlPrincipal.Controls.Add(Me.pnlProductoMarca)
        Me.PnlPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.PnlPrincipal.Name = "PnlPrincipal"
        Me.PnlPrincipal.Size = New System.Drawing.Size(784, 561)
        Me.PnlPrincipal.TabIndex = 0
        '
        'pnlProceso
        '
        Me.pnlProceso.Controls.Add(Me.tabProcesoPasos)
        Me.pnlProceso.Controls.Add(Me.Panel6)
        Me.pnlProceso.Controls.Add(Me.pnlBienvenido)
        Me.pnlProceso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlProceso.Location = New System.Drawing.Point(0, 100)
        Me.pnlProceso.Name = "pnlProceso"
        Me.pnlProceso.Size = New System.Drawing.Size(784, 461)
        Me.pnlProceso.TabIndex = 1
        '
        'tabProcesoPasos
        '
        Me.tabProcesoPasos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabProcesoPasos.Location = New System.Drawing.Point(0, 40)
        Me.tabProcesoPasos.Name = "tabProcesoPasos"
        Me.tabProcesoPasos.PageBorder = Janus.Windows.UI.Tab.PageBorder.Flat
        Me.tabProcesoPasos.Size = New System.Drawing.Size(784, 380)
        Me.tabProcesoPasos.TabIndex = 1
        Me.tabProcesoPasos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabBienvenido, Me.UiTabCorreo, Me.UiTabAdjuntar, Me.UiTabProducto, Me.UiTabConservar, Me.UiTabResumen, Me.UiTabEspera, Me.UiTabExito, Me.UiTabCorrecto, Me.UiTabError, Me.UiTabFinalizar})
        Me.tabProcesoPasos.UseThemes = False
        '
        'UiTabBienvenido
        '
        Me.UiTabBienvenido.Controls.Add(Me.pnlTpBienvenido)
        Me.UiTabBienvenido.Key = "Bienvenido"
        Me.UiTabBienvenido.Location = New System.Drawing.Point(0, 20)
        Me.UiTabBienvenido.Name = "UiTabBienvenido"
        Me.UiTabBienvenido.Size = New System.Drawing.Size(784, 360)
        Me.UiTabBienvenido.TabStop = True
        Me.UiTabBienvenido.Text = "Bienvenido"
        '
        'pnlTpBienvenido
        '
        Me.pnlTpBienvenido.Controls.Add(Me.pnlTBienvenido)
        Me.pnlTpBienvenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpBienvenido.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpBienvenido.Name = "pnlTpBienvenido"
        Me.pnlTpBienvenido.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpBienvenido.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpBienvenido.TabIndex = 0
        '
        'pnlTBienvenido
        '
        Me.pnlTBienvenido.BackColor = System.Drawing.Color.White
        Me.pnlTBienvenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTBienvenido.Controls.Add(Me.PictureBox9)
        Me.pnlTBienvenido.Controls.Add(Me.PictureBox7)
        Me.pnlTBienvenido.Controls.Add(Me.PictureBox6)
        Me.pnlTBienvenido.Controls.Add(Me.PictureBox5)
        Me.pnlTBienvenido.Controls.Add(Me.btnTBienvenido01)
        Me.pnlTBienvenido.Controls.Add(Me.lblTBienvenido02)
        Me.pnlTBienvenido.Controls.Add(Me.lblTBienvenido03)
        Me.pnlTBienvenido.Controls.Add(Me.lblTBienvenido01)
        Me.pnlTBienvenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTBienvenido.Location = New System.Drawing.Point(25, 5)
        Me.pnlTBienvenido.Name = "pnlTBienvenido"
        Me.pnlTBienvenido.Size = New System.Drawing.Size(734, 350)
        Me.pnlTBienvenido.TabIndex = 0
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(56, 160)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 12
        Me.PictureBox9.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(56, 224)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 11
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(56, 192)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 10
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(56, 132)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 9
        Me.PictureBox5.TabStop = False
        '
        'btnTBienvenido01
        '
        Me.btnTBienvenido01.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTBienvenido01.AutoSize = True
        Me.btnTBienvenido01.BackColor = System.Drawing.Color.Transparent
        Me.btnTBienvenido01.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTBienvenido01.Image = CType(resources.GetObject("btnTBienvenido01.Image"), System.Drawing.Image)
        Me.btnTBienvenido01.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTBienvenido01.Location = New System.Drawing.Point(576, 288)
        Me.btnTBienvenido01.Name = "btnTBienvenido01"
        Me.btnTBienvenido01.Size = New System.Drawing.Size(146, 52)
        Me.btnTBienvenido01.TabIndex = 3
        Me.btnTBienvenido01.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'lblTBienvenido02
        '
        Me.lblTBienvenido02.AutoSize = True
        Me.lblTBienvenido02.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTBienvenido02.Location = New System.Drawing.Point(346, 66)
        Me.lblTBienvenido02.Name = "lblTBienvenido02"
        Me.lblTBienvenido02.Size = New System.Drawing.Size(182, 31)
        Me.lblTBienvenido02.TabIndex = 1
        Me.lblTBienvenido02.Text = "manera gratuita:"
        '
        'lblTBienvenido03
        '
        Me.lblTBienvenido03.AutoSize = True
        Me.lblTBienvenido03.Font = New System.Drawing.Font("PT Sans", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTBienvenido03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.lblTBienvenido03.Location = New System.Drawing.Point(40, 304)
        Me.lblTBienvenido03.Name = "lblTBienvenido03"
        Me.lblTBienvenido03.Size = New System.Drawing.Size(393, 24)
        Me.lblTBienvenido03.TabIndex = 2
        Me.lblTBienvenido03.Text = "¡¡Da clic en el botón para iniciar tu migración!! >>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblTBienvenido01
        '
        Me.lblTBienvenido01.AutoSize = True
        Me.lblTBienvenido01.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTBienvenido01.Location = New System.Drawing.Point(48, 35)
        Me.lblTBienvenido01.Name = "lblTBienvenido01"
        Me.lblTBienvenido01.Size = New System.Drawing.Size(570, 217)
        Me.lblTBienvenido01.TabIndex = 0
        Me.lblTBienvenido01.Text = resources.GetString("lblTBienvenido01.Text")
        '
        'UiTabCorreo
        '
        Me.UiTabCorreo.Controls.Add(Me.pnlTpCorreo)
        Me.UiTabCorreo.Key = "Correo"
        Me.UiTabCorreo.Location = New System.Drawing.Point(0, 20)
        Me.UiTabCorreo.Name = "UiTabCorreo"
        Me.UiTabCorreo.Size = New System.Drawing.Size(784, 360)
        Me.UiTabCorreo.TabStop = True
        Me.UiTabCorreo.Text = "Correo"
        '
        'pnlTpCorreo
        '
        Me.pnlTpCorreo.Controls.Add(Me.pnlTCorreo)
        Me.pnlTpCorreo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpCorreo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpCorreo.Name = "pnlTpCorreo"
        Me.pnlTpCorreo.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpCorreo.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpCorreo.TabIndex = 0
        '
        'pnlTCorreo
        '
        Me.pnlTCorreo.BackColor = System.Drawing.Color.White
        Me.pnlTCorreo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTCorreo.Controls.Add(Me.lblCorreosDiferentes)
        Me.pnlTCorreo.Controls.Add(Me.lblConfCorreoRequerido)
        Me.pnlTCorreo.Controls.Add(Me.lblConfCorreoInvalido)
        Me.pnlTCorreo.Controls.Add(Me.txtConfEmail)
        Me.pnlTCorreo.Controls.Add(Me.Label3)
        Me.pnlTCorreo.Controls.Add(Me.pnlTCorreoPruebas)
        Me.pnlTCorreo.Controls.Add(Me.lblCorreoInvalido)
        Me.pnlTCorreo.Controls.Add(Me.lblCorreoRequerido)
        Me.pnlTCorreo.Controls.Add(Me.btnTCorreo01)
        Me.pnlTCorreo.Controls.Add(Me.txtEmail)
        Me.pnlTCorreo.Controls.Add(Me.lblTCorreo02)
        Me.pnlTCorreo.Controls.Add(Me.lblTCorreo01)
        Me.pnlTCorreo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTCorreo.Location = New System.Drawing.Point(25, 5)
        Me.pnlTCorreo.Name = "pnlTCorreo"
        Me.pnlTCorreo.Size = New System.Drawing.Size(734, 350)
        Me.pnlTCorreo.TabIndex = 0
        '
        'lblCorreosDiferentes
        '
        Me.lblCorreosDiferentes.AutoSize = True
        Me.lblCorreosDiferentes.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorreosDiferentes.ForeColor = System.Drawing.Color.Red
        Me.lblCorreosDiferentes.Location = New System.Drawing.Point(264, 216)
        Me.lblCorreosDiferentes.Name = "lblCorreosDiferentes"
        Me.lblCorreosDiferentes.Size = New System.Drawing.Size(248, 27)
        Me.lblCorreosDiferentes.TabIndex = 10
        Me.lblCorreosDiferentes.Text = "Los correos no son iguales"
        Me.lblCorreosDiferentes.Visible = False
        '
        'lblConfCorreoRequerido
        '
        Me.lblConfCorreoRequerido.AutoSize = True
        Me.lblConfCorreoRequerido.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfCorreoRequerido.ForeColor = System.Drawing.Color.Red
        Me.lblConfCorreoRequerido.Location = New System.Drawing.Point(520, 182)
        Me.lblConfCorreoRequerido.Name = "lblConfCorreoRequerido"
        Me.lblConfCorreoRequerido.Size = New System.Drawing.Size(19, 27)
        Me.lblConfCorreoRequerido.TabIndex = 9
        Me.lblConfCorreoRequerido.Text = "*"
        Me.lblConfCorreoRequerido.Visible = False
        '
        'lblConfCorreoInvalido
        '
        Me.lblConfCorreoInvalido.AutoSize = True
        Me.lblConfCorreoInvalido.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfCorreoInvalido.ForeColor = System.Drawing.Color.Red
        Me.lblConfCorreoInvalido.Location = New System.Drawing.Point(347, 216)
        Me.lblConfCorreoInvalido.Name = "lblConfCorreoInvalido"
        Me.lblConfCorreoInvalido.Size = New System.Drawing.Size(163, 27)
        Me.lblConfCorreoInvalido.TabIndex = 8
        Me.lblConfCorreoInvalido.Text = "Formato Inválido"
        Me.lblConfCorreoInvalido.Visible = False
        '
        'txtConfEmail
        '
        Me.txtConfEmail.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfEmail.Location = New System.Drawing.Point(14, 182)
        Me.txtConfEmail.Name = "txtConfEmail"
        Me.txtConfEmail.Size = New System.Drawing.Size(500, 35)
        Me.txtConfEmail.TabIndex = 7
        Me.txtConfEmail.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(269, 27)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Confirmar correo electrónico:"
        Me.Label3.Visible = False
        '
        'pnlTCorreoPruebas
        '
        Me.pnlTCorreoPruebas.Controls.Add(Me.lblTCorreo04)
        Me.pnlTCorreoPruebas.Controls.Add(Me.lblRFCInvalido)
        Me.pnlTCorreoPruebas.Controls.Add(Me.txtRFC)
        Me.pnlTCorreoPruebas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTCorreoPruebas.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTCorreoPruebas.Location = New System.Drawing.Point(0, 238)
        Me.pnlTCorreoPruebas.Name = "pnlTCorreoPruebas"
        Me.pnlTCorreoPruebas.Size = New System.Drawing.Size(730, 108)
        Me.pnlTCorreoPruebas.TabIndex = 5
        Me.pnlTCorreoPruebas.Visible = False
        '
        'lblTCorreo04
        '
        Me.lblTCorreo04.AutoSize = True
        Me.lblTCorreo04.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorreo04.Location = New System.Drawing.Point(16, 16)
        Me.lblTCorreo04.Name = "lblTCorreo04"
        Me.lblTCorreo04.Size = New System.Drawing.Size(296, 27)
        Me.lblTCorreo04.TabIndex = 0
        Me.lblTCorreo04.Text = "RFC a crear [solo para pruebas]:"
        '
        'lblRFCInvalido
        '
        Me.lblRFCInvalido.AutoSize = True
        Me.lblRFCInvalido.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFCInvalido.ForeColor = System.Drawing.Color.Red
        Me.lblRFCInvalido.Location = New System.Drawing.Point(345, 78)
        Me.lblRFCInvalido.Name = "lblRFCInvalido"
        Me.lblRFCInvalido.Size = New System.Drawing.Size(163, 27)
        Me.lblRFCInvalido.TabIndex = 2
        Me.lblRFCInvalido.Text = "Formato Inválido"
        Me.lblRFCInvalido.Visible = False
        '
        'txtRFC
        '
        Me.txtRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFC.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFC.Location = New System.Drawing.Point(16, 44)
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Size = New System.Drawing.Size(500, 35)
        Me.txtRFC.TabIndex = 1
        '
        'lblCorreoInvalido
        '
        Me.lblCorreoInvalido.AutoSize = True
        Me.lblCorreoInvalido.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorreoInvalido.ForeColor = System.Drawing.Color.Red
        Me.lblCorreoInvalido.Location = New System.Drawing.Point(344, 120)
        Me.lblCorreoInvalido.Name = "lblCorreoInvalido"
        Me.lblCorreoInvalido.Size = New System.Drawing.Size(163, 27)
        Me.lblCorreoInvalido.TabIndex = 4
        Me.lblCorreoInvalido.Text = "Formato Inválido"
        Me.lblCorreoInvalido.Visible = False
        '
        'btnTCorreo01
        '
        Me.btnTCorreo01.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTCorreo01.AutoSize = True
        Me.btnTCorreo01.BackColor = System.Drawing.Color.Transparent
        Me.btnTCorreo01.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTCorreo01.Image = CType(resources.GetObject("btnTCorreo01.Image"), System.Drawing.Image)
        Me.btnTCorreo01.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTCorreo01.Location = New System.Drawing.Point(568, 75)
        Me.btnTCorreo01.Name = "btnTCorreo01"
        Me.btnTCorreo01.Size = New System.Drawing.Size(146, 52)
        Me.btnTCorreo01.TabIndex = 3
        Me.btnTCorreo01.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(14, 86)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(500, 35)
        Me.txtEmail.TabIndex = 2
        '
        'lblTCorreo02
        '
        Me.lblTCorreo02.AutoSize = True
        Me.lblTCorreo02.Font = New System.Drawing.Font("PT Sans", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorreo02.Location = New System.Drawing.Point(14, 58)
        Me.lblTCorreo02.Name = "lblTCorreo02"
        Me.lblTCorreo02.Size = New System.Drawing.Size(180, 27)
        Me.lblTCorreo02.TabIndex = 1
        Me.lblTCorreo02.Text = "Correo electrónico:"
        '
        'lblTCorreo01
        '
        Me.lblTCorreo01.AutoSize = True
        Me.lblTCorreo01.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorreo01.Location = New System.Drawing.Point(9, 11)
        Me.lblTCorreo01.Name = "lblTCorreo01"
        Me.lblTCorreo01.Size = New System.Drawing.Size(361, 31)
        Me.lblTCorreo01.TabIndex = 0
        Me.lblTCorreo01.Text = "1. Introduce tu correo en el campo"
        '
        'UiTabAdjuntar
        '
        Me.UiTabAdjuntar.Controls.Add(Me.pnlTpAdjuntar)
        Me.UiTabAdjuntar.Key = "Adjuntar"
        Me.UiTabAdjuntar.Location = New System.Drawing.Point(0, 20)
        Me.UiTabAdjuntar.Name = "UiTabAdjuntar"
        Me.UiTabAdjuntar.Size = New System.Drawing.Size(784, 360)
        Me.UiTabAdjuntar.TabStop = True
        Me.UiTabAdjuntar.Text = "Adjuntar"
        '
        'pnlTpAdjuntar
        '
        Me.pnlTpAdjuntar.Controls.Add(Me.pnlTAdjuntar)
        Me.pnlTpAdjuntar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpAdjuntar.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpAdjuntar.Name = "pnlTpAdjuntar"
        Me.pnlTpAdjuntar.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpAdjuntar.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpAdjuntar.TabIndex = 0
        '
        'pnlTAdjuntar
        '
        Me.pnlTAdjuntar.BackColor = System.Drawing.Color.White
        Me.pnlTAdjuntar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTAdjuntar.Controls.Add(Me.pnlTAdjuntarEstatus)
        Me.pnlTAdjuntar.Controls.Add(Me.btnTAdjuntar01)
        Me.pnlTAdjuntar.Controls.Add(Me.txtTAdjuntarRuta)
        Me.pnlTAdjuntar.Controls.Add(Me.lblTAdjuntar02)
        Me.pnlTAdjuntar.Controls.Add(Me.lblTAdjuntar01)
        Me.pnlTAdjuntar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTAdjuntar.Location = New System.Drawing.Point(25, 5)
        Me.pnlTAdjuntar.Name = "pnlTAdjuntar"
        Me.pnlTAdjuntar.Size = New System.Drawing.Size(734, 350)
        Me.pnlTAdjuntar.TabIndex = 0
        '
        'pnlTAdjuntarEstatus
        '
        Me.pnlTAdjuntarEstatus.Controls.Add(Me.lblStatus)
        Me.pnlTAdjuntarEstatus.Controls.Add(Me.PictureBox10)
        Me.pnlTAdjuntarEstatus.Controls.Add(Me.lblTAdjuntar03)
        Me.pnlTAdjuntarEstatus.Controls.Add(Me.btnCancelarAnalisis)
        Me.pnlTAdjuntarEstatus.Controls.Add(Me.prgBar1)
        Me.pnlTAdjuntarEstatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTAdjuntarEstatus.Location = New System.Drawing.Point(0, 207)
        Me.pnlTAdjuntarEstatus.Name = "pnlTAdjuntarEstatus"
        Me.pnlTAdjuntarEstatus.Size = New System.Drawing.Size(730, 139)
        Me.pnlTAdjuntarEstatus.TabIndex = 8
        Me.pnlTAdjuntarEstatus.Visible = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(52, 79)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 7
        Me.PictureBox10.TabStop = False
        '
        'lblTAdjuntar03
        '
        Me.lblTAdjuntar03.AutoSize = True
        Me.lblTAdjuntar03.Font = New System.Drawing.Font("PT Sans", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTAdjuntar03.ForeColor = System.Drawing.Color.Gray
        Me.lblTAdjuntar03.Location = New System.Drawing.Point(100, 87)
        Me.lblTAdjuntar03.Name = "lblTAdjuntar03"
        Me.lblTAdjuntar03.Size = New System.Drawing.Size(409, 24)
        Me.lblTAdjuntar03.TabIndex = 4
        Me.lblTAdjuntar03.Text = "Espera un momento... estamos analizando tus datos"
        '
        'btnCancelarAnalisis
        '
        Me.btnCancelarAnalisis.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnCancelarAnalisis.AutoSize = True
        Me.btnCancelarAnalisis.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelarAnalisis.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnCancelarAnalisis.Image = CType(resources.GetObject("btnCancelarAnalisis.Image"), System.Drawing.Image)
        Me.btnCancelarAnalisis.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnCancelarAnalisis.Location = New System.Drawing.Point(565, 31)
        Me.btnCancelarAnalisis.Name = "btnCancelarAnalisis"
        Me.btnCancelarAnalisis.Size = New System.Drawing.Size(146, 52)
        Me.btnCancelarAnalisis.TabIndex = 6
        Me.btnCancelarAnalisis.ToolTipText = "Cancelar el análisis de la carpeta."
        Me.btnCancelarAnalisis.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'btnTAdjuntar01
        '
        Me.btnTAdjuntar01.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTAdjuntar01.AutoSize = True
        Me.btnTAdjuntar01.BackColor = System.Drawing.Color.Transparent
        Me.btnTAdjuntar01.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTAdjuntar01.Image = CType(resources.GetObject("btnTAdjuntar01.Image"), System.Drawing.Image)
        Me.btnTAdjuntar01.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTAdjuntar01.Location = New System.Drawing.Point(568, 144)
        Me.btnTAdjuntar01.Name = "btnTAdjuntar01"
        Me.btnTAdjuntar01.Size = New System.Drawing.Size(146, 52)
        Me.btnTAdjuntar01.TabIndex = 3
        Me.btnTAdjuntar01.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtTAdjuntarRuta
        '
        Me.txtTAdjuntarRuta.Enabled = False
        Me.txtTAdjuntarRuta.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAdjuntarRuta.Location = New System.Drawing.Point(50, 144)
        Me.txtTAdjuntarRuta.Name = "txtTAdjuntarRuta"
        Me.txtTAdjuntarRuta.Size = New System.Drawing.Size(500, 39)
        Me.txtTAdjuntarRuta.TabIndex = 2
        '
        'lblTAdjuntar02
        '
        Me.lblTAdjuntar02.AutoSize = True
        Me.lblTAdjuntar02.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTAdjuntar02.Location = New System.Drawing.Point(50, 104)
        Me.lblTAdjuntar02.Name = "lblTAdjuntar02"
        Me.lblTAdjuntar02.Size = New System.Drawing.Size(189, 31)
        Me.lblTAdjuntar02.TabIndex = 1
        Me.lblTAdjuntar02.Text = "Agregar archivos:"
        '
        'lblTAdjuntar01
        '
        Me.lblTAdjuntar01.AutoSize = True
        Me.lblTAdjuntar01.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTAdjuntar01.Location = New System.Drawing.Point(50, 35)
        Me.lblTAdjuntar01.Name = "lblTAdjuntar01"
        Me.lblTAdjuntar01.Size = New System.Drawing.Size(540, 31)
        Me.lblTAdjuntar01.TabIndex = 0
        Me.lblTAdjuntar01.Text = "Selecciona la carpeta para administrar tus catálogos"
        '
        'UiTabProducto
        '
        Me.UiTabProducto.Controls.Add(Me.pnlTpProducto)
        Me.UiTabProducto.Key = "Producto"
        Me.UiTabProducto.Location = New System.Drawing.Point(0, 20)
        Me.UiTabProducto.Name = "UiTabProducto"
        Me.UiTabProducto.Size = New System.Drawing.Size(784, 360)
        Me.UiTabProducto.TabStop = True
        Me.UiTabProducto.Text = "Producto"
        '
        'pnlTpProducto
        '
        Me.pnlTpProducto.Controls.Add(Me.pnlTProducto)
        Me.pnlTpProducto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpProducto.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpProducto.Name = "pnlTpProducto"
        Me.pnlTpProducto.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpProducto.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpProducto.TabIndex = 0
        '
        'pnlTProducto
        '
        Me.pnlTProducto.BackColor = System.Drawing.Color.White
        Me.pnlTProducto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTProducto.Controls.Add(Me.pnlTProducto02)
        Me.pnlTProducto.Controls.Add(Me.pnlTProducto03)
        Me.pnlTProducto.Controls.Add(Me.pnlTProducto01)
        Me.pnlTProducto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTProducto.Location = New System.Drawing.Point(25, 5)
        Me.pnlTProducto.Name = "pnlTProducto"
        Me.pnlTProducto.Size = New System.Drawing.Size(734, 350)
        Me.pnlTProducto.TabIndex = 0
        '
        'pnlTProducto02
        '
        Me.pnlTProducto02.Controls.Add(Me.txtTProductoProdIguales)
        Me.pnlTProducto02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTProducto02.Location = New System.Drawing.Point(0, 95)
        Me.pnlTProducto02.Name = "pnlTProducto02"
        Me.pnlTProducto02.Size = New System.Drawing.Size(730, 192)
        Me.pnlTProducto02.TabIndex = 10
        '
        'txtTProductoProdIguales
        '
        Me.txtTProductoProdIguales.AutoCompleteBracketsList = New Char() {Global.Microsoft.VisualBasic.ChrW(40), Global.Microsoft.VisualBasic.ChrW(41), Global.Microsoft.VisualBasic.ChrW(123), Global.Microsoft.VisualBasic.ChrW(125), Global.Microsoft.VisualBasic.ChrW(91), Global.Microsoft.VisualBasic.ChrW(93), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(39), Global.Microsoft.VisualBasic.ChrW(39)}
        Me.txtTProductoProdIguales.AutoIndentCharsPatterns = ""
        Me.txtTProductoProdIguales.AutoScrollMinSize = New System.Drawing.Size(152, 38)
        Me.txtTProductoProdIguales.BackBrush = Nothing
        Me.txtTProductoProdIguales.CharHeight = 18
        Me.txtTProductoProdIguales.CharWidth = 10
        Me.txtTProductoProdIguales.CommentPrefix = Nothing
        Me.txtTProductoProdIguales.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTProductoProdIguales.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtTProductoProdIguales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTProductoProdIguales.Font = New System.Drawing.Font("Courier New", 12.0!)
        Me.txtTProductoProdIguales.IsReplaceMode = False
        Me.txtTProductoProdIguales.Language = FastColoredTextBoxNS.Language.HTML
        Me.txtTProductoProdIguales.LeftBracket = Global.Microsoft.VisualBasic.ChrW(60)
        Me.txtTProductoProdIguales.LeftBracket2 = Global.Microsoft.VisualBasic.ChrW(40)
        Me.txtTProductoProdIguales.LineNumberColor = System.Drawing.Color.SteelBlue
        Me.txtTProductoProdIguales.Location = New System.Drawing.Point(0, 0)
        Me.txtTProductoProdIguales.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.txtTProductoProdIguales.Name = "txtTProductoProdIguales"
        Me.txtTProductoProdIguales.Paddings = New System.Windows.Forms.Padding(10)
        Me.txtTProductoProdIguales.ReadOnly = True
        Me.txtTProductoProdIguales.RightBracket = Global.Microsoft.VisualBasic.ChrW(62)
        Me.txtTProductoProdIguales.RightBracket2 = Global.Microsoft.VisualBasic.ChrW(41)
        Me.txtTProductoProdIguales.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTProductoProdIguales.ServiceColors = CType(resources.GetObject("txtTProductoProdIguales.ServiceColors"), FastColoredTextBoxNS.ServiceColors)
        Me.txtTProductoProdIguales.ShowFoldingLines = True
        Me.txtTProductoProdIguales.ShowLineNumbers = False
        Me.txtTProductoProdIguales.Size = New System.Drawing.Size(730, 192)
        Me.txtTProductoProdIguales.TabIndex = 2
        Me.txtTProductoProdIguales.Text = "Texto Muestra"
        Me.txtTProductoProdIguales.Zoom = 100
        '
        'pnlTProducto03
        '
        Me.pnlTProducto03.Controls.Add(Me.btnTProductoContinuar)
        Me.pnlTProducto03.Controls.Add(Me.btnTProductoCancelar)
        Me.pnlTProducto03.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTProducto03.Location = New System.Drawing.Point(0, 287)
        Me.pnlTProducto03.Name = "pnlTProducto03"
        Me.pnlTProducto03.Size = New System.Drawing.Size(730, 59)
        Me.pnlTProducto03.TabIndex = 11
        '
        'btnTProductoContinuar
        '
        Me.btnTProductoContinuar.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTProductoContinuar.AutoSize = True
        Me.btnTProductoContinuar.BackColor = System.Drawing.Color.Transparent
        Me.btnTProductoContinuar.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTProductoContinuar.Image = CType(resources.GetObject("btnTProductoContinuar.Image"), System.Drawing.Image)
        Me.btnTProductoContinuar.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTProductoContinuar.Location = New System.Drawing.Point(424, 8)
        Me.btnTProductoContinuar.Name = "btnTProductoContinuar"
        Me.btnTProductoContinuar.Size = New System.Drawing.Size(146, 52)
        Me.btnTProductoContinuar.TabIndex = 8
        Me.btnTProductoContinuar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'btnTProductoCancelar
        '
        Me.btnTProductoCancelar.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTProductoCancelar.AutoSize = True
        Me.btnTProductoCancelar.BackColor = System.Drawing.Color.Transparent
        Me.btnTProductoCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTProductoCancelar.Image = CType(resources.GetObject("btnTProductoCancelar.Image"), System.Drawing.Image)
        Me.btnTProductoCancelar.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTProductoCancelar.Location = New System.Drawing.Point(152, 8)
        Me.btnTProductoCancelar.Name = "btnTProductoCancelar"
        Me.btnTProductoCancelar.Size = New System.Drawing.Size(146, 52)
        Me.btnTProductoCancelar.TabIndex = 7
        Me.btnTProductoCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'pnlTProducto01
        '
        Me.pnlTProducto01.Controls.Add(Me.lblTProducto01)
        Me.pnlTProducto01.Controls.Add(Me.lblTProducto02)
        Me.pnlTProducto01.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTProducto01.Location = New System.Drawing.Point(0, 0)
        Me.pnlTProducto01.Name = "pnlTProducto01"
        Me.pnlTProducto01.Size = New System.Drawing.Size(730, 95)
        Me.pnlTProducto01.TabIndex = 9
        '
        'lblTProducto01
        '
        Me.lblTProducto01.AutoSize = True
        Me.lblTProducto01.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTProducto01.Location = New System.Drawing.Point(33, 11)
        Me.lblTProducto01.Name = "lblTProducto01"
        Me.lblTProducto01.Size = New System.Drawing.Size(329, 31)
        Me.lblTProducto01.TabIndex = 0
        Me.lblTProducto01.Text = "Tus productos se han analizado"
        '
        'lblTProducto02
        '
        Me.lblTProducto02.AutoSize = True
        Me.lblTProducto02.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTProducto02.Location = New System.Drawing.Point(33, 54)
        Me.lblTProducto02.Name = "lblTProducto02"
        Me.lblTProducto02.Size = New System.Drawing.Size(230, 31)
        Me.lblTProducto02.TabIndex = 1
        Me.lblTProducto02.Text = "Productos analizados"
        '
        'UiTabConservar
        '
        Me.UiTabConservar.Controls.Add(Me.pnlTpConservar)
        Me.UiTabConservar.Key = "Conservar"
        Me.UiTabConservar.Location = New System.Drawing.Point(0, 20)
        Me.UiTabConservar.Name = "UiTabConservar"
        Me.UiTabConservar.Size = New System.Drawing.Size(784, 360)
        Me.UiTabConservar.TabStop = True
        Me.UiTabConservar.Text = "Conservar"
        '
        'pnlTpConservar
        '
        Me.pnlTpConservar.Controls.Add(Me.pnlTConservar)
        Me.pnlTpConservar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpConservar.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpConservar.Name = "pnlTpConservar"
        Me.pnlTpConservar.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpConservar.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpConservar.TabIndex = 0
        '
        'pnlTConservar
        '
        Me.pnlTConservar.BackColor = System.Drawing.Color.White
        Me.pnlTConservar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTConservar.Controls.Add(Me.btnTConservarReasignar)
        Me.pnlTConservar.Controls.Add(Me.btnTConservar)
        Me.pnlTConservar.Controls.Add(Me.lblTConservar03)
        Me.pnlTConservar.Controls.Add(Me.lblTConservar02)
        Me.pnlTConservar.Controls.Add(Me.lblTConservar01)
        Me.pnlTConservar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTConservar.Location = New System.Drawing.Point(25, 5)
        Me.pnlTConservar.Name = "pnlTConservar"
        Me.pnlTConservar.Size = New System.Drawing.Size(734, 350)
        Me.pnlTConservar.TabIndex = 0
        '
        'btnTConservarReasignar
        '
        Me.btnTConservarReasignar.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTConservarReasignar.AutoSize = True
        Me.btnTConservarReasignar.BackColor = System.Drawing.Color.Transparent
        Me.btnTConservarReasignar.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTConservarReasignar.Image = CType(resources.GetObject("btnTConservarReasignar.Image"), System.Drawing.Image)
        Me.btnTConservarReasignar.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTConservarReasignar.Location = New System.Drawing.Point(560, 200)
        Me.btnTConservarReasignar.Name = "btnTConservarReasignar"
        Me.btnTConservarReasignar.Size = New System.Drawing.Size(146, 52)
        Me.btnTConservarReasignar.TabIndex = 4
        Me.btnTConservarReasignar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'btnTConservar
        '
        Me.btnTConservar.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTConservar.AutoSize = True
        Me.btnTConservar.BackColor = System.Drawing.Color.Transparent
        Me.btnTConservar.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTConservar.Image = CType(resources.GetObject("btnTConservar.Image"), System.Drawing.Image)
        Me.btnTConservar.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTConservar.Location = New System.Drawing.Point(560, 100)
        Me.btnTConservar.Name = "btnTConservar"
        Me.btnTConservar.Size = New System.Drawing.Size(146, 52)
        Me.btnTConservar.TabIndex = 2
        Me.btnTConservar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'lblTConservar03
        '
        Me.lblTConservar03.AutoSize = True
        Me.lblTConservar03.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTConservar03.Location = New System.Drawing.Point(50, 200)
        Me.lblTConservar03.Name = "lblTConservar03"
        Me.lblTConservar03.Size = New System.Drawing.Size(422, 124)
        Me.lblTConservar03.TabIndex = 3
        Me.lblTConservar03.Text = "Se guardarán todos los productos y" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "el sistema asignará un nuevo número de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "identificación de manera automática" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a cada uno de ellos."
        '
        'lblTConservar02
        '
        Me.lblTConservar02.AutoSize = True
        Me.lblTConservar02.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTConservar02.Location = New System.Drawing.Point(50, 100)
        Me.lblTConservar02.Name = "lblTConservar02"
        Me.lblTConservar02.Size = New System.Drawing.Size(399, 62)
        Me.lblTConservar02.TabIndex = 1
        Me.lblTConservar02.Text = "Se guardará el producto con el mismo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " número de identificación"
        '
        'lblTConservar01
        '
        Me.lblTConservar01.AutoSize = True
        Me.lblTConservar01.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTConservar01.Location = New System.Drawing.Point(50, 35)
        Me.lblTConservar01.Name = "lblTConservar01"
        Me.lblTConservar01.Size = New System.Drawing.Size(611, 31)
        Me.lblTConservar01.TabIndex = 0
        Me.lblTConservar01.Text = "¿Deseas conservar el número de identificación encontrado?"
        '
        'UiTabResumen
        '
        Me.UiTabResumen.Controls.Add(Me.pnlTpResumen)
        Me.UiTabResumen.Key = "Resumen"
        Me.UiTabResumen.Location = New System.Drawing.Point(0, 20)
        Me.UiTabResumen.Name = "UiTabResumen"
        Me.UiTabResumen.Size = New System.Drawing.Size(784, 360)
        Me.UiTabResumen.TabStop = True
        Me.UiTabResumen.Text = "Resumen"
        '
        'pnlTpResumen
        '
        Me.pnlTpResumen.Controls.Add(Me.pnlTResumen)
        Me.pnlTpResumen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpResumen.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpResumen.Name = "pnlTpResumen"
        Me.pnlTpResumen.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpResumen.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpResumen.TabIndex = 0
        '
        'pnlTResumen
        '
        Me.pnlTResumen.BackColor = System.Drawing.Color.White
        Me.pnlTResumen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTResumen.Controls.Add(Me.Panel7)
        Me.pnlTResumen.Controls.Add(Me.pnlTResumen08)
        Me.pnlTResumen.Controls.Add(Me.pnlTResumen07)
        Me.pnlTResumen.Controls.Add(Me.pnlTResumen06)
        Me.pnlTResumen.Controls.Add(Me.pnlTResumen05)
        Me.pnlTResumen.Controls.Add(Me.pnlTResumen04)
        Me.pnlTResumen.Controls.Add(Me.pnlTResumen03)
        Me.pnlTResumen.Controls.Add(Me.pnlTResumen02)
        Me.pnlTResumen.Controls.Add(Me.pnlTResumen01)
        Me.pnlTResumen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTResumen.Location = New System.Drawing.Point(25, 5)
        Me.pnlTResumen.Name = "pnlTResumen"
        Me.pnlTResumen.Size = New System.Drawing.Size(734, 350)
        Me.pnlTResumen.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.btnTResumenCancelar)
        Me.Panel7.Controls.Add(Me.btnTResumenContinuar)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 288)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(730, 58)
        Me.Panel7.TabIndex = 29
        '
        'btnTResumenCancelar
        '
        Me.btnTResumenCancelar.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTResumenCancelar.AutoSize = True
        Me.btnTResumenCancelar.BackColor = System.Drawing.Color.Transparent
        Me.btnTResumenCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTResumenCancelar.Image = CType(resources.GetObject("btnTResumenCancelar.Image"), System.Drawing.Image)
        Me.btnTResumenCancelar.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTResumenCancelar.Location = New System.Drawing.Point(152, 8)
        Me.btnTResumenCancelar.Name = "btnTResumenCancelar"
        Me.btnTResumenCancelar.Size = New System.Drawing.Size(146, 52)
        Me.btnTResumenCancelar.TabIndex = 19
        Me.btnTResumenCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'btnTResumenContinuar
        '
        Me.btnTResumenContinuar.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTResumenContinuar.AutoSize = True
        Me.btnTResumenContinuar.BackColor = System.Drawing.Color.Transparent
        Me.btnTResumenContinuar.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTResumenContinuar.Image = CType(resources.GetObject("btnTResumenContinuar.Image"), System.Drawing.Image)
        Me.btnTResumenContinuar.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTResumenContinuar.Location = New System.Drawing.Point(432, 8)
        Me.btnTResumenContinuar.Name = "btnTResumenContinuar"
        Me.btnTResumenContinuar.Size = New System.Drawing.Size(146, 52)
        Me.btnTResumenContinuar.TabIndex = 20
        Me.btnTResumenContinuar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'pnlTResumen08
        '
        Me.pnlTResumen08.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlTResumen08.Controls.Add(Me.lblTResumenAnalizados)
        Me.pnlTResumen08.Controls.Add(Me.lblTResumenAnalizadosRes)
        Me.pnlTResumen08.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTResumen08.Location = New System.Drawing.Point(0, 260)
        Me.pnlTResumen08.Name = "pnlTResumen08"
        Me.pnlTResumen08.Size = New System.Drawing.Size(730, 28)
        Me.pnlTResumen08.TabIndex = 28
        '
        'lblTResumenAnalizados
        '
        Me.lblTResumenAnalizados.AutoSize = True
        Me.lblTResumenAnalizados.Font = New System.Drawing.Font("PT Sans", 13.5!)
        Me.lblTResumenAnalizados.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenAnalizados.Location = New System.Drawing.Point(100, 2)
        Me.lblTResumenAnalizados.Name = "lblTResumenAnalizados"
        Me.lblTResumenAnalizados.Size = New System.Drawing.Size(285, 23)
        Me.lblTResumenAnalizados.TabIndex = 4
        Me.lblTResumenAnalizados.Text = "Comprobantes analizados con exito:"
        '
        'lblTResumenAnalizadosRes
        '
        Me.lblTResumenAnalizadosRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblTResumenAnalizadosRes.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenAnalizadosRes.Location = New System.Drawing.Point(550, 2)
        Me.lblTResumenAnalizadosRes.Name = "lblTResumenAnalizadosRes"
        Me.lblTResumenAnalizadosRes.Size = New System.Drawing.Size(56, 24)
        Me.lblTResumenAnalizadosRes.TabIndex = 5
        Me.lblTResumenAnalizadosRes.Text = "123"
        Me.lblTResumenAnalizadosRes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlTResumen07
        '
        Me.pnlTResumen07.Controls.Add(Me.lblTResumenNoCompatibles)
        Me.pnlTResumen07.Controls.Add(Me.lblTResumenNoCompatiblesRes)
        Me.pnlTResumen07.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTResumen07.Location = New System.Drawing.Point(0, 232)
        Me.pnlTResumen07.Name = "pnlTResumen07"
        Me.pnlTResumen07.Size = New System.Drawing.Size(730, 28)
        Me.pnlTResumen07.TabIndex = 27
        '
        'lblTResumenNoCompatibles
        '
        Me.lblTResumenNoCompatibles.AutoSize = True
        Me.lblTResumenNoCompatibles.Font = New System.Drawing.Font("PT Sans", 13.5!)
        Me.lblTResumenNoCompatibles.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenNoCompatibles.Location = New System.Drawing.Point(100, 2)
        Me.lblTResumenNoCompatibles.Name = "lblTResumenNoCompatibles"
        Me.lblTResumenNoCompatibles.Size = New System.Drawing.Size(202, 23)
        Me.lblTResumenNoCompatibles.TabIndex = 12
        Me.lblTResumenNoCompatibles.Text = "Archivos no compatibles:"
        '
        'lblTResumenNoCompatiblesRes
        '
        Me.lblTResumenNoCompatiblesRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblTResumenNoCompatiblesRes.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenNoCompatiblesRes.Location = New System.Drawing.Point(550, 2)
        Me.lblTResumenNoCompatiblesRes.Name = "lblTResumenNoCompatiblesRes"
        Me.lblTResumenNoCompatiblesRes.Size = New System.Drawing.Size(56, 24)
        Me.lblTResumenNoCompatiblesRes.TabIndex = 13
        Me.lblTResumenNoCompatiblesRes.Text = "123"
        Me.lblTResumenNoCompatiblesRes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlTResumen06
        '
        Me.pnlTResumen06.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlTResumen06.Controls.Add(Me.lblTResumenVersion)
        Me.pnlTResumen06.Controls.Add(Me.lblTResumenVersionRes)
        Me.pnlTResumen06.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTResumen06.Location = New System.Drawing.Point(0, 202)
        Me.pnlTResumen06.Name = "pnlTResumen06"
        Me.pnlTResumen06.Size = New System.Drawing.Size(730, 30)
        Me.pnlTResumen06.TabIndex = 28
        '
        'lblTResumenVersion
        '
        Me.lblTResumenVersion.AutoSize = True
        Me.lblTResumenVersion.Font = New System.Drawing.Font("PT Sans", 13.5!)
        Me.lblTResumenVersion.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenVersion.Location = New System.Drawing.Point(100, 2)
        Me.lblTResumenVersion.Name = "lblTResumenVersion"
        Me.lblTResumenVersion.Size = New System.Drawing.Size(302, 23)
        Me.lblTResumenVersion.TabIndex = 10
        Me.lblTResumenVersion.Text = "Comprobantes diferente version a 3.3:"
        '
        'lblTResumenVersionRes
        '
        Me.lblTResumenVersionRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblTResumenVersionRes.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenVersionRes.Location = New System.Drawing.Point(550, 2)
        Me.lblTResumenVersionRes.Name = "lblTResumenVersionRes"
        Me.lblTResumenVersionRes.Size = New System.Drawing.Size(56, 24)
        Me.lblTResumenVersionRes.TabIndex = 11
        Me.lblTResumenVersionRes.Text = "123"
        Me.lblTResumenVersionRes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlTResumen05
        '
        Me.pnlTResumen05.Controls.Add(Me.lblTResumenTimbre)
        Me.pnlTResumen05.Controls.Add(Me.lblTResumenTimbreRes)
        Me.pnlTResumen05.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTResumen05.Location = New System.Drawing.Point(0, 174)
        Me.pnlTResumen05.Name = "pnlTResumen05"
        Me.pnlTResumen05.Size = New System.Drawing.Size(730, 28)
        Me.pnlTResumen05.TabIndex = 25
        '
        'lblTResumenTimbre
        '
        Me.lblTResumenTimbre.AutoSize = True
        Me.lblTResumenTimbre.Font = New System.Drawing.Font("PT Sans", 13.5!)
        Me.lblTResumenTimbre.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenTimbre.Location = New System.Drawing.Point(100, 2)
        Me.lblTResumenTimbre.Name = "lblTResumenTimbre"
        Me.lblTResumenTimbre.Size = New System.Drawing.Size(251, 23)
        Me.lblTResumenTimbre.TabIndex = 8
        Me.lblTResumenTimbre.Text = "Comprobantes sin timbre fiscal:"
        '
        'lblTResumenTimbreRes
        '
        Me.lblTResumenTimbreRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblTResumenTimbreRes.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenTimbreRes.Location = New System.Drawing.Point(550, 2)
        Me.lblTResumenTimbreRes.Name = "lblTResumenTimbreRes"
        Me.lblTResumenTimbreRes.Size = New System.Drawing.Size(56, 24)
        Me.lblTResumenTimbreRes.TabIndex = 9
        Me.lblTResumenTimbreRes.Text = "123"
        Me.lblTResumenTimbreRes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlTResumen04
        '
        Me.pnlTResumen04.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlTResumen04.Controls.Add(Me.lblTResumenRFC)
        Me.pnlTResumen04.Controls.Add(Me.lblTResumenRFCRes)
        Me.pnlTResumen04.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTResumen04.Location = New System.Drawing.Point(0, 146)
        Me.pnlTResumen04.Name = "pnlTResumen04"
        Me.pnlTResumen04.Size = New System.Drawing.Size(730, 28)
        Me.pnlTResumen04.TabIndex = 24
        '
        'lblTResumenRFC
        '
        Me.lblTResumenRFC.AutoSize = True
        Me.lblTResumenRFC.Font = New System.Drawing.Font("PT Sans", 13.5!)
        Me.lblTResumenRFC.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenRFC.Location = New System.Drawing.Point(100, 2)
        Me.lblTResumenRFC.Name = "lblTResumenRFC"
        Me.lblTResumenRFC.Size = New System.Drawing.Size(265, 23)
        Me.lblTResumenRFC.TabIndex = 6
        Me.lblTResumenRFC.Text = "Comprobantes con diferente RFC:"
        '
        'lblTResumenRFCRes
        '
        Me.lblTResumenRFCRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblTResumenRFCRes.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenRFCRes.Location = New System.Drawing.Point(550, 2)
        Me.lblTResumenRFCRes.Name = "lblTResumenRFCRes"
        Me.lblTResumenRFCRes.Size = New System.Drawing.Size(56, 25)
        Me.lblTResumenRFCRes.TabIndex = 7
        Me.lblTResumenRFCRes.Text = "123"
        Me.lblTResumenRFCRes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlTResumen03
        '
        Me.pnlTResumen03.Controls.Add(Me.lblTResumenNoAnalizados)
        Me.pnlTResumen03.Controls.Add(Me.lblTResumenNoAnalizadosRes)
        Me.pnlTResumen03.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTResumen03.Location = New System.Drawing.Point(0, 118)
        Me.pnlTResumen03.Name = "pnlTResumen03"
        Me.pnlTResumen03.Size = New System.Drawing.Size(730, 28)
        Me.pnlTResumen03.TabIndex = 23
        '
        'lblTResumenNoAnalizados
        '
        Me.lblTResumenNoAnalizados.AutoSize = True
        Me.lblTResumenNoAnalizados.Font = New System.Drawing.Font("PT Sans", 13.5!)
        Me.lblTResumenNoAnalizados.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenNoAnalizados.Location = New System.Drawing.Point(100, 2)
        Me.lblTResumenNoAnalizados.Name = "lblTResumenNoAnalizados"
        Me.lblTResumenNoAnalizados.Size = New System.Drawing.Size(370, 23)
        Me.lblTResumenNoAnalizados.TabIndex = 14
        Me.lblTResumenNoAnalizados.Text = "Comprobantes que no pudieron ser analizados:"
        '
        'lblTResumenNoAnalizadosRes
        '
        Me.lblTResumenNoAnalizadosRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblTResumenNoAnalizadosRes.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenNoAnalizadosRes.Location = New System.Drawing.Point(550, 2)
        Me.lblTResumenNoAnalizadosRes.Name = "lblTResumenNoAnalizadosRes"
        Me.lblTResumenNoAnalizadosRes.Size = New System.Drawing.Size(56, 24)
        Me.lblTResumenNoAnalizadosRes.TabIndex = 15
        Me.lblTResumenNoAnalizadosRes.Text = "123"
        Me.lblTResumenNoAnalizadosRes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlTResumen02
        '
        Me.pnlTResumen02.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlTResumen02.Controls.Add(Me.lblTResumenTotal)
        Me.pnlTResumen02.Controls.Add(Me.lblTResumenTotalRes)
        Me.pnlTResumen02.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTResumen02.Location = New System.Drawing.Point(0, 90)
        Me.pnlTResumen02.Name = "pnlTResumen02"
        Me.pnlTResumen02.Size = New System.Drawing.Size(730, 28)
        Me.pnlTResumen02.TabIndex = 22
        '
        'lblTResumenTotal
        '
        Me.lblTResumenTotal.AutoSize = True
        Me.lblTResumenTotal.Font = New System.Drawing.Font("PT Sans", 13.5!)
        Me.lblTResumenTotal.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenTotal.Location = New System.Drawing.Point(100, 2)
        Me.lblTResumenTotal.Name = "lblTResumenTotal"
        Me.lblTResumenTotal.Size = New System.Drawing.Size(243, 23)
        Me.lblTResumenTotal.TabIndex = 2
        Me.lblTResumenTotal.Text = "Total de archivos encontrados:"
        '
        'lblTResumenTotalRes
        '
        Me.lblTResumenTotalRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.lblTResumenTotalRes.ForeColor = System.Drawing.Color.Gray
        Me.lblTResumenTotalRes.Location = New System.Drawing.Point(550, 2)
        Me.lblTResumenTotalRes.Name = "lblTResumenTotalRes"
        Me.lblTResumenTotalRes.Size = New System.Drawing.Size(56, 24)
        Me.lblTResumenTotalRes.TabIndex = 3
        Me.lblTResumenTotalRes.Text = "123"
        Me.lblTResumenTotalRes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlTResumen01
        '
        Me.pnlTResumen01.Controls.Add(Me.lblTResumen01)
        Me.pnlTResumen01.Controls.Add(Me.lblTResumen02)
        Me.pnlTResumen01.Controls.Add(Me.lblRFCEncontrado)
        Me.pnlTResumen01.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTResumen01.Location = New System.Drawing.Point(0, 0)
        Me.pnlTResumen01.Name = "pnlTResumen01"
        Me.pnlTResumen01.Size = New System.Drawing.Size(730, 90)
        Me.pnlTResumen01.TabIndex = 21
        '
        'lblTResumen01
        '
        Me.lblTResumen01.AutoSize = True
        Me.lblTResumen01.Font = New System.Drawing.Font("PT Sans", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblTResumen01.Location = New System.Drawing.Point(50, 0)
        Me.lblTResumen01.Name = "lblTResumen01"
        Me.lblTResumen01.Size = New System.Drawing.Size(288, 28)
        Me.lblTResumen01.TabIndex = 0
        Me.lblTResumen01.Text = "Tus archivos se han analizado"
        '
        'lblTResumen02
        '
        Me.lblTResumen02.AutoSize = True
        Me.lblTResumen02.Font = New System.Drawing.Font("PT Sans", 16.0!)
        Me.lblTResumen02.Location = New System.Drawing.Point(50, 30)
        Me.lblTResumen02.Name = "lblTResumen02"
        Me.lblTResumen02.Size = New System.Drawing.Size(316, 28)
        Me.lblTResumen02.TabIndex = 1
        Me.lblTResumen02.Text = "Resumen de archivos analizados:"
        '
        'lblRFCEncontrado
        '
        Me.lblRFCEncontrado.AutoSize = True
        Me.lblRFCEncontrado.Font = New System.Drawing.Font("PT Sans", 13.5!)
        Me.lblRFCEncontrado.ForeColor = System.Drawing.Color.Gray
        Me.lblRFCEncontrado.Location = New System.Drawing.Point(50, 60)
        Me.lblRFCEncontrado.Name = "lblRFCEncontrado"
        Me.lblRFCEncontrado.Size = New System.Drawing.Size(130, 23)
        Me.lblRFCEncontrado.TabIndex = 18
        Me.lblRFCEncontrado.Text = "RFC encontrado"
        '
        'UiTabEspera
        '
        Me.UiTabEspera.AllowClose = False
        Me.UiTabEspera.Controls.Add(Me.pnlTpEspera)
        Me.UiTabEspera.Location = New System.Drawing.Point(0, 20)
        Me.UiTabEspera.Name = "UiTabEspera"
        Me.UiTabEspera.Size = New System.Drawing.Size(784, 360)
        Me.UiTabEspera.TabStop = True
        Me.UiTabEspera.Text = "Espera"
        '
        'pnlTpEspera
        '
        Me.pnlTpEspera.Controls.Add(Me.pnlTEspera)
        Me.pnlTpEspera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpEspera.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpEspera.Name = "pnlTpEspera"
        Me.pnlTpEspera.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpEspera.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpEspera.TabIndex = 1
        '
        'pnlTEspera
        '
        Me.pnlTEspera.BackColor = System.Drawing.Color.White
        Me.pnlTEspera.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTEspera.Controls.Add(Me.lblEstatusEspera)
        Me.pnlTEspera.Controls.Add(Me.prgBarTEspera)
        Me.pnlTEspera.Controls.Add(Me.Label2)
        Me.pnlTEspera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTEspera.Location = New System.Drawing.Point(25, 5)
        Me.pnlTEspera.Name = "pnlTEspera"
        Me.pnlTEspera.Size = New System.Drawing.Size(734, 350)
        Me.pnlTEspera.TabIndex = 0
        '
        'lblEstatusEspera
        '
        Me.lblEstatusEspera.Font = New System.Drawing.Font("PT Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstatusEspera.Location = New System.Drawing.Point(94, 173)
        Me.lblEstatusEspera.Name = "lblEstatusEspera"
        Me.lblEstatusEspera.Size = New System.Drawing.Size(597, 30)
        Me.lblEstatusEspera.TabIndex = 5
        Me.lblEstatusEspera.Text = "Estatus"
        '
        'prgBarTEspera
        '
        Me.prgBarTEspera.Font = New System.Drawing.Font("PT Sans", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prgBarTEspera.Location = New System.Drawing.Point(92, 214)
        Me.prgBarTEspera.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.prgBarTEspera.Name = "prgBarTEspera"
        Me.prgBarTEspera.ShowPercentage = True
        Me.prgBarTEspera.Size = New System.Drawing.Size(600, 24)
        Me.prgBarTEspera.TabIndex = 1
        Me.prgBarTEspera.UseThemes = False
        Me.prgBarTEspera.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(148, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(489, 31)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Espera un momento... estamos creando tu cuenta"
        '
        'UiTabExito
        '
        Me.UiTabExito.Controls.Add(Me.pnlTpExito)
        Me.UiTabExito.Key = "Exito"
        Me.UiTabExito.Location = New System.Drawing.Point(0, 20)
        Me.UiTabExito.Name = "UiTabExito"
        Me.UiTabExito.Size = New System.Drawing.Size(784, 360)
        Me.UiTabExito.TabStop = True
        Me.UiTabExito.Text = "Exito"
        '
        'pnlTpExito
        '
        Me.pnlTpExito.Controls.Add(Me.pnlTExito)
        Me.pnlTpExito.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpExito.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpExito.Name = "pnlTpExito"
        Me.pnlTpExito.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpExito.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpExito.TabIndex = 0
        '
        'pnlTExito
        '
        Me.pnlTExito.BackColor = System.Drawing.Color.White
        Me.pnlTExito.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTExito.Controls.Add(Me.Panel3)
        Me.pnlTExito.Controls.Add(Me.picTExito01)
        Me.pnlTExito.Controls.Add(Me.btnTExitoContinuar)
        Me.pnlTExito.Controls.Add(Me.lblTExito02)
        Me.pnlTExito.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTExito.Location = New System.Drawing.Point(25, 5)
        Me.pnlTExito.Name = "pnlTExito"
        Me.pnlTExito.Size = New System.Drawing.Size(734, 350)
        Me.pnlTExito.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.lblTExito01)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(730, 100)
        Me.Panel3.TabIndex = 9
        '
        'lblTExito01
        '
        Me.lblTExito01.AutoSize = True
        Me.lblTExito01.BackColor = System.Drawing.Color.Transparent
        Me.lblTExito01.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTExito01.ForeColor = System.Drawing.Color.White
        Me.lblTExito01.Location = New System.Drawing.Point(200, 24)
        Me.lblTExito01.Name = "lblTExito01"
        Me.lblTExito01.Size = New System.Drawing.Size(382, 62)
        Me.lblTExito01.TabIndex = 0
        Me.lblTExito01.Text = " ¡Se ha creado tu cuenta y catálogos " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de manera éxitosa!"
        Me.lblTExito01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picTExito01
        '
        Me.picTExito01.Image = CType(resources.GetObject("picTExito01.Image"), System.Drawing.Image)
        Me.picTExito01.Location = New System.Drawing.Point(355, 120)
        Me.picTExito01.Name = "picTExito01"
        Me.picTExito01.Size = New System.Drawing.Size(72, 67)
        Me.picTExito01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTExito01.TabIndex = 8
        Me.picTExito01.TabStop = False
        '
        'btnTExitoContinuar
        '
        Me.btnTExitoContinuar.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTExitoContinuar.AutoSize = True
        Me.btnTExitoContinuar.BackColor = System.Drawing.Color.Transparent
        Me.btnTExitoContinuar.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTExitoContinuar.Image = CType(resources.GetObject("btnTExitoContinuar.Image"), System.Drawing.Image)
        Me.btnTExitoContinuar.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTExitoContinuar.Location = New System.Drawing.Point(318, 288)
        Me.btnTExitoContinuar.Name = "btnTExitoContinuar"
        Me.btnTExitoContinuar.Size = New System.Drawing.Size(146, 52)
        Me.btnTExitoContinuar.TabIndex = 2
        Me.btnTExitoContinuar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'lblTExito02
        '
        Me.lblTExito02.AutoSize = True
        Me.lblTExito02.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTExito02.Location = New System.Drawing.Point(202, 208)
        Me.lblTExito02.Name = "lblTExito02"
        Me.lblTExito02.Size = New System.Drawing.Size(379, 62)
        Me.lblTExito02.TabIndex = 1
        Me.lblTExito02.Text = " Estas a un paso de poder ingresar a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nuestro sistema"
        Me.lblTExito02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UiTabCorrecto
        '
        Me.UiTabCorrecto.Controls.Add(Me.pnlTpCorrecto)
        Me.UiTabCorrecto.Key = "Correcto"
        Me.UiTabCorrecto.Location = New System.Drawing.Point(0, 20)
        Me.UiTabCorrecto.Name = "UiTabCorrecto"
        Me.UiTabCorrecto.Size = New System.Drawing.Size(784, 360)
        Me.UiTabCorrecto.TabStop = True
        Me.UiTabCorrecto.Text = "Correcto"
        '
        'pnlTpCorrecto
        '
        Me.pnlTpCorrecto.Controls.Add(Me.pnlTCorrecto)
        Me.pnlTpCorrecto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpCorrecto.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpCorrecto.Name = "pnlTpCorrecto"
        Me.pnlTpCorrecto.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpCorrecto.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpCorrecto.TabIndex = 0
        '
        'pnlTCorrecto
        '
        Me.pnlTCorrecto.BackColor = System.Drawing.Color.White
        Me.pnlTCorrecto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTCorrecto.Controls.Add(Me.Panel9)
        Me.pnlTCorrecto.Controls.Add(Me.picTCorrecto01)
        Me.pnlTCorrecto.Controls.Add(Me.Panel4)
        Me.pnlTCorrecto.Controls.Add(Me.lnkTCorrectoPass)
        Me.pnlTCorrecto.Controls.Add(Me.lblTCorrectoPass)
        Me.pnlTCorrecto.Controls.Add(Me.lblTCorrectoContrasenia)
        Me.pnlTCorrecto.Controls.Add(Me.lnkTCorrectoCopiarCuenta)
        Me.pnlTCorrecto.Controls.Add(Me.lblTCorrectoCuenta)
        Me.pnlTCorrecto.Controls.Add(Me.lblTCorrecto05)
        Me.pnlTCorrecto.Controls.Add(Me.lnkTCorrectoCopiarUs)
        Me.pnlTCorrecto.Controls.Add(Me.lblTCorrectoUs)
        Me.pnlTCorrecto.Controls.Add(Me.TCorrecto03)
        Me.pnlTCorrecto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTCorrecto.Location = New System.Drawing.Point(25, 5)
        Me.pnlTCorrecto.Name = "pnlTCorrecto"
        Me.pnlTCorrecto.Size = New System.Drawing.Size(734, 350)
        Me.pnlTCorrecto.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.btnTCorrectoFinalizar)
        Me.Panel9.Controls.Add(Me.btnTCorrectoLink)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 287)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(730, 59)
        Me.Panel9.TabIndex = 16
        '
        'btnTCorrectoFinalizar
        '
        Me.btnTCorrectoFinalizar.AutoSize = True
        Me.btnTCorrectoFinalizar.BackColor = System.Drawing.Color.Transparent
        Me.btnTCorrectoFinalizar.Image = CType(resources.GetObject("btnTCorrectoFinalizar.Image"), System.Drawing.Image)
        Me.btnTCorrectoFinalizar.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTCorrectoFinalizar.Location = New System.Drawing.Point(432, 8)
        Me.btnTCorrectoFinalizar.Name = "btnTCorrectoFinalizar"
        Me.btnTCorrectoFinalizar.Size = New System.Drawing.Size(146, 52)
        Me.btnTCorrectoFinalizar.TabIndex = 13
        Me.btnTCorrectoFinalizar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'btnTCorrectoLink
        '
        Me.btnTCorrectoLink.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTCorrectoLink.BackColor = System.Drawing.Color.Transparent
        Me.btnTCorrectoLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTCorrectoLink.Image = CType(resources.GetObject("btnTCorrectoLink.Image"), System.Drawing.Image)
        Me.btnTCorrectoLink.ImageSize = New System.Drawing.Size(170, 42)
        Me.btnTCorrectoLink.Location = New System.Drawing.Point(128, 8)
        Me.btnTCorrectoLink.Name = "btnTCorrectoLink"
        Me.btnTCorrectoLink.Size = New System.Drawing.Size(170, 42)
        Me.btnTCorrectoLink.TabIndex = 12
        Me.btnTCorrectoLink.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'picTCorrecto01
        '
        Me.picTCorrecto01.Image = CType(resources.GetObject("picTCorrecto01.Image"), System.Drawing.Image)
        Me.picTCorrecto01.Location = New System.Drawing.Point(355, 96)
        Me.picTCorrecto01.Name = "picTCorrecto01"
        Me.picTCorrecto01.Size = New System.Drawing.Size(72, 67)
        Me.picTCorrecto01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTCorrecto01.TabIndex = 14
        Me.picTCorrecto01.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.lblTCorrectoTitulo)
        Me.Panel4.Controls.Add(Me.lblTCorrecto02)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(730, 88)
        Me.Panel4.TabIndex = 13
        '
        'lblTCorrectoTitulo
        '
        Me.lblTCorrectoTitulo.AutoSize = True
        Me.lblTCorrectoTitulo.BackColor = System.Drawing.Color.Transparent
        Me.lblTCorrectoTitulo.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorrectoTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTCorrectoTitulo.Location = New System.Drawing.Point(166, 8)
        Me.lblTCorrectoTitulo.Name = "lblTCorrectoTitulo"
        Me.lblTCorrectoTitulo.Size = New System.Drawing.Size(451, 31)
        Me.lblTCorrectoTitulo.TabIndex = 0
        Me.lblTCorrectoTitulo.Text = " Se ha creado tu cuenta en nuestro Sistema" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblTCorrecto02
        '
        Me.lblTCorrecto02.AutoSize = True
        Me.lblTCorrecto02.BackColor = System.Drawing.Color.Transparent
        Me.lblTCorrecto02.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorrecto02.ForeColor = System.Drawing.Color.White
        Me.lblTCorrecto02.Location = New System.Drawing.Point(181, 40)
        Me.lblTCorrecto02.Name = "lblTCorrecto02"
        Me.lblTCorrecto02.Size = New System.Drawing.Size(420, 31)
        Me.lblTCorrecto02.TabIndex = 1
        Me.lblTCorrecto02.Text = " Podrás acceder con los siguientes datos"
        '
        'lnkTCorrectoPass
        '
        Me.lnkTCorrectoPass.AutoSize = True
        Me.lnkTCorrectoPass.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTCorrectoPass.LinkColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.lnkTCorrectoPass.Location = New System.Drawing.Point(520, 248)
        Me.lnkTCorrectoPass.Name = "lnkTCorrectoPass"
        Me.lnkTCorrectoPass.Size = New System.Drawing.Size(76, 31)
        Me.lnkTCorrectoPass.TabIndex = 11
        Me.lnkTCorrectoPass.TabStop = True
        Me.lnkTCorrectoPass.Text = "Copiar"
        '
        'lblTCorrectoPass
        '
        Me.lblTCorrectoPass.AutoSize = True
        Me.lblTCorrectoPass.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorrectoPass.Location = New System.Drawing.Point(303, 248)
        Me.lblTCorrectoPass.Name = "lblTCorrectoPass"
        Me.lblTCorrectoPass.Size = New System.Drawing.Size(176, 31)
        Me.lblTCorrectoPass.TabIndex = 10
        Me.lblTCorrectoPass.Text = "MG2M=mgf125"
        '
        'lblTCorrectoContrasenia
        '
        Me.lblTCorrectoContrasenia.AutoSize = True
        Me.lblTCorrectoContrasenia.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorrectoContrasenia.Location = New System.Drawing.Point(120, 248)
        Me.lblTCorrectoContrasenia.Name = "lblTCorrectoContrasenia"
        Me.lblTCorrectoContrasenia.Size = New System.Drawing.Size(133, 31)
        Me.lblTCorrectoContrasenia.TabIndex = 9
        Me.lblTCorrectoContrasenia.Text = "Contraseña:"
        Me.lblTCorrectoContrasenia.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkTCorrectoCopiarCuenta
        '
        Me.lnkTCorrectoCopiarCuenta.AutoSize = True
        Me.lnkTCorrectoCopiarCuenta.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTCorrectoCopiarCuenta.LinkColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.lnkTCorrectoCopiarCuenta.Location = New System.Drawing.Point(520, 208)
        Me.lnkTCorrectoCopiarCuenta.Name = "lnkTCorrectoCopiarCuenta"
        Me.lnkTCorrectoCopiarCuenta.Size = New System.Drawing.Size(76, 31)
        Me.lnkTCorrectoCopiarCuenta.TabIndex = 8
        Me.lnkTCorrectoCopiarCuenta.TabStop = True
        Me.lnkTCorrectoCopiarCuenta.Text = "Copiar"
        '
        'lblTCorrectoCuenta
        '
        Me.lblTCorrectoCuenta.AutoSize = True
        Me.lblTCorrectoCuenta.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorrectoCuenta.Location = New System.Drawing.Point(300, 208)
        Me.lblTCorrectoCuenta.Name = "lblTCorrectoCuenta"
        Me.lblTCorrectoCuenta.Size = New System.Drawing.Size(183, 31)
        Me.lblTCorrectoCuenta.TabIndex = 7
        Me.lblTCorrectoCuenta.Text = "LAN010203LN1"
        '
        'lblTCorrecto05
        '
        Me.lblTCorrecto05.AutoSize = True
        Me.lblTCorrecto05.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorrecto05.Location = New System.Drawing.Point(162, 208)
        Me.lblTCorrecto05.Name = "lblTCorrecto05"
        Me.lblTCorrecto05.Size = New System.Drawing.Size(91, 31)
        Me.lblTCorrecto05.TabIndex = 6
        Me.lblTCorrecto05.Text = "Cuenta:"
        Me.lblTCorrecto05.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lnkTCorrectoCopiarUs
        '
        Me.lnkTCorrectoCopiarUs.AutoSize = True
        Me.lnkTCorrectoCopiarUs.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTCorrectoCopiarUs.LinkColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.lnkTCorrectoCopiarUs.Location = New System.Drawing.Point(520, 168)
        Me.lnkTCorrectoCopiarUs.Name = "lnkTCorrectoCopiarUs"
        Me.lnkTCorrectoCopiarUs.Size = New System.Drawing.Size(76, 31)
        Me.lnkTCorrectoCopiarUs.TabIndex = 5
        Me.lnkTCorrectoCopiarUs.TabStop = True
        Me.lnkTCorrectoCopiarUs.Text = "Copiar"
        '
        'lblTCorrectoUs
        '
        Me.lblTCorrectoUs.AutoSize = True
        Me.lblTCorrectoUs.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCorrectoUs.Location = New System.Drawing.Point(300, 168)
        Me.lblTCorrectoUs.Name = "lblTCorrectoUs"
        Me.lblTCorrectoUs.Size = New System.Drawing.Size(183, 31)
        Me.lblTCorrectoUs.TabIndex = 4
        Me.lblTCorrectoUs.Text = "LAN010203LN1"
        '
        'TCorrecto03
        '
        Me.TCorrecto03.AutoSize = True
        Me.TCorrecto03.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCorrecto03.Location = New System.Drawing.Point(156, 168)
        Me.TCorrecto03.Name = "TCorrecto03"
        Me.TCorrecto03.Size = New System.Drawing.Size(97, 31)
        Me.TCorrecto03.TabIndex = 3
        Me.TCorrecto03.Text = "Usuario:"
        Me.TCorrecto03.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'UiTabError
        '
        Me.UiTabError.Controls.Add(Me.PnlTpError)
        Me.UiTabError.Key = "Error"
        Me.UiTabError.Location = New System.Drawing.Point(0, 20)
        Me.UiTabError.Name = "UiTabError"
        Me.UiTabError.Size = New System.Drawing.Size(784, 360)
        Me.UiTabError.TabStop = True
        Me.UiTabError.Text = "Error"
        '
        'PnlTpError
        '
        Me.PnlTpError.Controls.Add(Me.PnlTError)
        Me.PnlTpError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTpError.Location = New System.Drawing.Point(0, 0)
        Me.PnlTpError.Name = "PnlTpError"
        Me.PnlTpError.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.PnlTpError.Size = New System.Drawing.Size(784, 360)
        Me.PnlTpError.TabIndex = 0
        '
        'PnlTError
        '
        Me.PnlTError.BackColor = System.Drawing.Color.White
        Me.PnlTError.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlTError.Controls.Add(Me.lblTErrorMsgEnviado)
        Me.PnlTError.Controls.Add(Me.Panel8)
        Me.PnlTError.Controls.Add(Me.Panel5)
        Me.PnlTError.Controls.Add(Me.lblTErrorRepError)
        Me.PnlTError.Controls.Add(Me.picTError01)
        Me.PnlTError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTError.Location = New System.Drawing.Point(25, 5)
        Me.PnlTError.Name = "PnlTError"
        Me.PnlTError.Size = New System.Drawing.Size(734, 350)
        Me.PnlTError.TabIndex = 1
        '
        'lblTErrorMsgEnviado
        '
        Me.lblTErrorMsgEnviado.AutoSize = True
        Me.lblTErrorMsgEnviado.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTErrorMsgEnviado.Location = New System.Drawing.Point(258, 219)
        Me.lblTErrorMsgEnviado.Name = "lblTErrorMsgEnviado"
        Me.lblTErrorMsgEnviado.Size = New System.Drawing.Size(267, 31)
        Me.lblTErrorMsgEnviado.TabIndex = 16
        Me.lblTErrorMsgEnviado.Text = "Reporte enviado con éxito"
        Me.lblTErrorMsgEnviado.Visible = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.btnTErrorFinalizar)
        Me.Panel8.Controls.Add(Me.btnTErrorReportarProblema)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 287)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(730, 59)
        Me.Panel8.TabIndex = 15
        '
        'btnTErrorFinalizar
        '
        Me.btnTErrorFinalizar.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTErrorFinalizar.AutoSize = True
        Me.btnTErrorFinalizar.BackColor = System.Drawing.Color.Transparent
        Me.btnTErrorFinalizar.FlatBorderColor = System.Drawing.Color.Transparent
        Me.btnTErrorFinalizar.Font = New System.Drawing.Font("PT Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTErrorFinalizar.Image = CType(resources.GetObject("btnTErrorFinalizar.Image"), System.Drawing.Image)
        Me.btnTErrorFinalizar.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTErrorFinalizar.Location = New System.Drawing.Point(432, 8)
        Me.btnTErrorFinalizar.Name = "btnTErrorFinalizar"
        Me.btnTErrorFinalizar.Size = New System.Drawing.Size(146, 52)
        Me.btnTErrorFinalizar.TabIndex = 13
        Me.btnTErrorFinalizar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'btnTErrorReportarProblema
        '
        Me.btnTErrorReportarProblema.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.btnTErrorReportarProblema.AutoSize = True
        Me.btnTErrorReportarProblema.BackColor = System.Drawing.Color.Transparent
        Me.btnTErrorReportarProblema.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.btnTErrorReportarProblema.Image = CType(resources.GetObject("btnTErrorReportarProblema.Image"), System.Drawing.Image)
        Me.btnTErrorReportarProblema.ImageSize = New System.Drawing.Size(134, 42)
        Me.btnTErrorReportarProblema.Location = New System.Drawing.Point(152, 8)
        Me.btnTErrorReportarProblema.Name = "btnTErrorReportarProblema"
        Me.btnTErrorReportarProblema.Size = New System.Drawing.Size(146, 52)
        Me.btnTErrorReportarProblema.TabIndex = 12
        Me.btnTErrorReportarProblema.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.lblTError01)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(730, 100)
        Me.Panel5.TabIndex = 13
        '
        'lblTError01
        '
        Me.lblTError01.AutoSize = True
        Me.lblTError01.BackColor = System.Drawing.Color.Transparent
        Me.lblTError01.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTError01.ForeColor = System.Drawing.Color.White
        Me.lblTError01.Location = New System.Drawing.Point(229, 32)
        Me.lblTError01.Name = "lblTError01"
        Me.lblTError01.Size = New System.Drawing.Size(325, 31)
        Me.lblTError01.TabIndex = 0
        Me.lblTError01.Text = "¡Ha ocurrido un inconveniente!"
        Me.lblTError01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTErrorRepError
        '
        Me.lblTErrorRepError.AutoSize = True
        Me.lblTErrorRepError.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTErrorRepError.Location = New System.Drawing.Point(182, 200)
        Me.lblTErrorRepError.Name = "lblTErrorRepError"
        Me.lblTErrorRepError.Size = New System.Drawing.Size(418, 62)
        Me.lblTErrorRepError.TabIndex = 10
        Me.lblTErrorRepError.Text = "Tus datos no han podido ser procesados" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de manera adecuada..."
        Me.lblTErrorRepError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picTError01
        '
        Me.picTError01.Image = CType(resources.GetObject("picTError01.Image"), System.Drawing.Image)
        Me.picTError01.Location = New System.Drawing.Point(355, 120)
        Me.picTError01.Name = "picTError01"
        Me.picTError01.Size = New System.Drawing.Size(72, 67)
        Me.picTError01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTError01.TabIndex = 9
        Me.picTError01.TabStop = False
        '
        'UiTabFinalizar
        '
        Me.UiTabFinalizar.Controls.Add(Me.pnlTpFinalizar)
        Me.UiTabFinalizar.Key = "Finalizar"
        Me.UiTabFinalizar.Location = New System.Drawing.Point(0, 20)
        Me.UiTabFinalizar.Name = "UiTabFinalizar"
        Me.UiTabFinalizar.Size = New System.Drawing.Size(784, 360)
        Me.UiTabFinalizar.TabStop = True
        Me.UiTabFinalizar.Text = "Finalizar"
        '
        'pnlTpFinalizar
        '
        Me.pnlTpFinalizar.Controls.Add(Me.pnlFinalizar)
        Me.pnlTpFinalizar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTpFinalizar.Location = New System.Drawing.Point(0, 0)
        Me.pnlTpFinalizar.Name = "pnlTpFinalizar"
        Me.pnlTpFinalizar.Padding = New System.Windows.Forms.Padding(25, 5, 25, 5)
        Me.pnlTpFinalizar.Size = New System.Drawing.Size(784, 360)
        Me.pnlTpFinalizar.TabIndex = 2
        '
        'pnlFinalizar
        '
        Me.pnlFinalizar.BackColor = System.Drawing.Color.White
        Me.pnlFinalizar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlFinalizar.Controls.Add(Me.UiButton1)
        Me.pnlFinalizar.Controls.Add(Me.Label5)
        Me.pnlFinalizar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFinalizar.Location = New System.Drawing.Point(25, 5)
        Me.pnlFinalizar.Name = "pnlFinalizar"
        Me.pnlFinalizar.Size = New System.Drawing.Size(734, 350)
        Me.pnlFinalizar.TabIndex = 0
        '
        'UiButton1
        '
        Me.UiButton1.AutoSize = True
        Me.UiButton1.BackColor = System.Drawing.Color.Transparent
        Me.UiButton1.Font = New System.Drawing.Font("PT Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiButton1.Image = CType(resources.GetObject("UiButton1.Image"), System.Drawing.Image)
        Me.UiButton1.ImageSize = New System.Drawing.Size(134, 42)
        Me.UiButton1.Location = New System.Drawing.Point(318, 200)
        Me.UiButton1.Name = "UiButton1"
        Me.UiButton1.Size = New System.Drawing.Size(146, 52)
        Me.UiButton1.TabIndex = 15
        Me.UiButton1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("PT Sans", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(258, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(267, 31)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Reporte enviado con éxito"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.picNumeroPaso)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 420)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(784, 41)
        Me.Panel6.TabIndex = 2
        '
        'picNumeroPaso
        '
        Me.picNumeroPaso.Image = CType(resources.GetObject("picNumeroPaso.Image"), System.Drawing.Image)
        Me.picNumeroPaso.Location = New System.Drawing.Point(329, 8)
        Me.picNumeroPaso.Name = "picNumeroPaso"
        Me.picNumeroPaso.Size = New System.Drawing.Size(125, 18)
        Me.picNumeroPaso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNumeroPaso.TabIndex = 10
        Me.picNumeroPaso.TabStop = False
        '
        'pnlBienvenido
        '
        Me.pnlBienvenido.Controls.Add(Me.lblBienvenido)
        Me.pnlBienvenido.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBienvenido.Location = New System.Drawing.Point(0, 0)
        Me.pnlBienvenido.Name = "pnlBienvenido"
        Me.pnlBienvenido.Size = New System.Drawing.Size(784, 40)
        Me.pnlBienvenido.TabIndex = 0
        '
        'lblBienvenido
        '
        Me.lblBienvenido.AutoSize = True
        Me.lblBienvenido.Font = New System.Drawing.Font("PT Sans", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBienvenido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.lblBienvenido.Location = New System.Drawing.Point(32, 0)
        Me.lblBienvenido.Name = "lblBienvenido"
        Me.lblBienvenido.Size = New System.Drawing.Size(146, 34)
        Me.lblBienvenido.TabIndex = 0
        Me.lblBienvenido.Text = "Bienvenido"
        '
        'pnlProductoMarca
        '
        Me.pnlProductoMarca.Controls.Add(Me.PicFI)
        Me.pnlProductoMarca.Controls.Add(Me.picFY)
        Me.pnlProductoMarca.Controls.Add(Me.PicFD)
        Me.pnlProductoMarca.Controls.Add(Me.PicFL)
        Me.pnlProductoMarca.Controls.Add(Me.picClick)
        Me.pnlProductoMarca.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlProductoMarca.Location = New System.Drawing.Point(0, 0)
        Me.pnlProductoMarca.MaximumSize = New System.Drawing.Size(784, 100)
        Me.pnlProductoMarca.MinimumSize = New System.Drawing.Size(784, 100)
        Me.pnlProductoMarca.Name = "pnlProductoMarca"
        Me.pnlProductoMarca.Size = New System.Drawing.Size(784, 100)
        Me.pnlProductoMarca.TabIndex = 0
        '
        'PicFI
        '
        Me.PicFI.Image = CType(resources.GetObject("PicFI.Image"), System.Drawing.Image)
        Me.PicFI.Location = New System.Drawing.Point(608, 40)
        Me.PicFI.Name = "PicFI"
        Me.PicFI.Size = New System.Drawing.Size(92, 56)
        Me.PicFI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicFI.TabIndex = 4
        Me.PicFI.TabStop = False
        Me.PicFI.Visible = False
        '
        'picFY
        '
        Me.picFY.Image = CType(resources.GetObject("picFY.Image"), System.Drawing.Image)
        Me.picFY.Location = New System.Drawing.Point(608, 40)
        Me.picFY.Name = "picFY"
        Me.picFY.Size = New System.Drawing.Size(165, 42)
        Me.picFY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFY.TabIndex = 3
        Me.picFY.TabStop = False
        Me.picFY.Visible = False
        '
        'PicFD
        '
        Me.PicFD.Image = CType(resources.GetObject("PicFD.Image"), System.Drawing.Image)
        Me.PicFD.Location = New System.Drawing.Point(608, 40)
        Me.PicFD.Name = "PicFD"
        Me.PicFD.Size = New System.Drawing.Size(147, 50)
        Me.PicFD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicFD.TabIndex = 2
        Me.PicFD.TabStop = False
        Me.PicFD.Visible = False
        '
        'PicFL
        '
        Me.PicFL.Image = CType(resources.GetObject("PicFL.Image"), System.Drawing.Image)
        Me.PicFL.Location = New System.Drawing.Point(608, 40)
        Me.PicFL.Name = "PicFL"
        Me.PicFL.Size = New System.Drawing.Size(116, 48)
        Me.PicFL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicFL.TabIndex = 0
        Me.PicFL.TabStop = False
        Me.PicFL.Visible = False
        '
        'picClick
        '
        Me.picClick.Image = CType(resources.GetObject("picClick.Image"), System.Drawing.Image)
        Me.picClick.Location = New System.Drawing.Point(32, 16)
        Me.picClick.Name = "picClick"
        Me.picClick.Size = New System.Drawing.Size(169, 73)
        Me.picClick.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picClick.TabIndex = 1
        Me.picClick.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.PnlPrincipal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(800, 600)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmMain"
        Me.Text = "click"
        Me.PnlPrincipal.ResumeLayout(False)
        Me.pnlProceso.ResumeLayout(False)
        CType(Me.tabProcesoPasos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProcesoPasos.ResumeLayout(False)
        Me.UiTabBienvenido.ResumeLayout(False)
        Me.pnlTpBienvenido.ResumeLayout(False)
        Me.pnlTBienvenido.ResumeLayout(False)
        Me.pnlTBienvenido.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabCorreo.ResumeLayout(False)
        Me.pnlTpCorreo.ResumeLayout(False)
        Me.pnlTCorreo.ResumeLayout(False)
        Me.pnlTCorreo.PerformLayout()
        Me.pnlTCorreoPruebas.ResumeLayout(False)
        Me.pnlTCorreoPruebas.PerformLayout()
        Me.UiTabAdjuntar.ResumeLayout(False)
        Me.pnlTpAdjuntar.ResumeLayout(False)
        Me.pnlTAdjuntar.ResumeLayout(False)
        Me.pnlTAdjuntar.PerformLayout()
        Me.pnlTAdjuntarEstatus.ResumeLayout(False)
        Me.pnlTAdjuntarEstatus.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabProducto.ResumeLayout(False)
        Me.pnlTpProducto.ResumeLayout(False)
        Me.pnlTProducto.ResumeLayout(False)
        Me.pnlTProducto02.ResumeLayout(False)
        CType(Me.txtTProductoProdIguales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTProducto03.ResumeLayout(False)
        Me.pnlTProducto01.ResumeLayout(False)
        Me.pnlTProducto01.PerformLayout()
        Me.UiTabConservar.ResumeLayout(False)
        Me.pnlTpConservar.ResumeLayout(False)
        Me.pnlTConservar.ResumeLayout(False)
        Me.pnlTConservar.PerformLayout()
        Me.UiTabResumen.ResumeLayout(False)
        Me.pnlTpResumen.ResumeLayout(False)
        Me.pnlTResumen.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.pnlTResumen08.ResumeLayout(False)
        Me.pnlTResumen08.PerformLayout()
        Me.pnlTResumen07.ResumeLayout(False)
        Me.pnlTResumen07.PerformLayout()
        Me.pnlTResumen06.ResumeLayout(False)
        Me.pnlTResumen06.PerformLayout()
        Me.pnlTResumen05.ResumeLayout(False)
        Me.pnlTResumen05.PerformLayout()
        Me.pnlTResumen04.ResumeLayout(False)
        Me.pnlTResumen04.PerformLayout()
        Me.pnlTResumen03.ResumeLayout(False)
        Me.pnlTResumen03.PerformLayout()
        Me.pnlTResumen02.ResumeLayout(False)
        Me.pnlTResumen02.PerformLayout()
        Me.pnlTResumen01.ResumeLayout(False)
        Me.pnlTResumen01.PerformLayout()
        Me.UiTabEspera.ResumeLayout(False)
        Me.pnlTpEspera.ResumeLayout(False)
        Me.pnlTEspera.ResumeLayout(False)
        Me.pnlTEspera.PerformLayout()
        Me.UiTabExito.ResumeLayout(False)
        Me.pnlTpExito.ResumeLayout(False)
        Me.pnlTExito.ResumeLayout(False)
        Me.pnlTExito.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picTExito01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabCorrecto.ResumeLayout(False)
        Me.pnlTpCorrecto.ResumeLayout(False)
        Me.pnlTCorrecto.ResumeLayout(False)
        Me.pnlTCorrecto.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        CType(Me.picTCorrecto01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.UiTabError.ResumeLayout(False)
        Me.PnlTpError.ResumeLayout(False)
        Me.PnlTError.ResumeLayout(False)
        Me.PnlTError.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.picTError01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabFinalizar.ResumeLayout(False)
        Me.pnlTpFinalizar.ResumeLayout(False)
        Me.pnlFinalizar.ResumeLayout(False)
        Me.pnlFinalizar.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.picNumeroPaso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBienvenido.ResumeLayout(False)
        Me.pnlBienvenido.PerformLayout()
        Me.pnlProductoMarca.ResumeLayout(False)
        Me.pnlProductoMarca.PerformLayout()
        CType(Me.PicFI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClick, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
