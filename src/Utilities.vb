' Shared helpers and constants for checking CFDI invoice XML inside a Windows Forms app: regex
' patterns, sets of namespace, schemaLocation and XSD file name per complement, seniority date
' arithmetic, type conversions, message boxes, cursor handling and logging. Every method and field
' is Shared, so paths, the debug flag and the cache minutes are process-wide state. DateDiff2 and
' CalcTotalDays follow the same rules: both count the end day and use 365.25-day years and
' 30.4375-day months, and both rely on CDec2 and CInt2. Errors reach the user through ErrHandler,
' which uses BeepLo and ShowDebugInfo, or reach a file through RegistrarLogErrorXML under
' AppPath's Logs folder, which CreatePaths creates.
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports System.Web

Public Class Utilities
    ''' <summary>
    ''' Regresa un true si la conección a internet esta presente en la PC.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property InternetIsAvailable() As Boolean
        Get
            ' Receives the connection-type flag bits that the API writes back; nothing here reads
            ' them, and only the Boolean result is returned.
            Dim iState As Integer = 0

            ' The reserved argument must be 0 for this Win32 call; True means the API reports that
            ' some connection is present.
            Return InternetGetConnectedState(iState, 0)
        End Get

    End Property

    ''' <summary>
    ''' Win32 import from wininet.dll; lpdwFlags is ByRef so the native function can write its flag
    ''' bits into the caller's Integer.
    ''' </summary>
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" ( _
            ByRef lpdwFlags As Integer, _
            ByVal dwReserved As Integer _
        ) As Boolean

    ''' <summary>
    ''' Alias for the DBNull.Value singleton; CInt2 compares against it with Is, which works because
    ''' DBNull.Value is one shared instance.
    ''' </summary>
    Public Shared ReadOnly NULL As Object = DBNull.Value
    ''' <summary>
    ''' Process-wide switch read by ErrHandler: while True, each error box also shows the class,
    ''' method and line of the outermost stack frame.
    ''' </summary>
    Public Shared ShowDebugInfo As Boolean = True

#Region "CONSTANTES"
    ' ----------------------------------------------------------------------
    '
    '#######################################################################
    '#          C O N S T A N T E S     G L O B A L E S                    #
    '#######################################################################
    '
    ' ----------------------------------------------------------------------
    Public Const CAD As String = "C$  "
    ''' <summary>
    ''' CNY and JPY hold the same yen sign with two trailing spaces, so the symbol alone does not
    ''' tell the two currencies apart.
    ''' </summary>
    Public Const CNY As String = "¥  "
    Public Const EUR As String = "€  "
    Public Const GBP As String = "£  "
    Public Const JPY As String = "¥  "
    ''' <summary>
    ''' MXN and USD are both a bare dollar sign with no trailing spaces, unlike the other symbols
    ''' above.
    ''' </summary>
    Public Const MXN As String = "$"
    Public Const USD As String = "$"
    Public Const DEFAULT_DECIMAL As Decimal = -1
    Public Const DEFAULT_INTEGER As Decimal = -1
    Public Const ESTR As String = ""
    Public Const VALIDSTR As String = "Válido"
    Public Const PIPE As String = "|" 'El caracter separador para el string original
    ''' <summary>
    ''' Both generic RFC values are 13 characters and match REGEX_RFC: four letters, the date digits
    ''' 010101 and three more characters.
    ''' </summary>
    Public Const RFC_EXTRANJEROS As String = "XEXX010101000"
    Public Const RFC_PUBLICO_EN_GENERAL As String = "XAXX010101000"
    Public Const TAM_MAX_ARCHIVO_XML As Integer = 10350370  '9.87 MB = 10350370 bytes

#Region "Constantes REGEX"
    ''' <summary>
    ''' Seniority duration in one of two forms: a week count P&lt;n&gt;W (0 or 1–9999 weeks), or
    ''' P[1–99 Y][1–12 M]&lt;0–31&gt;D, where the day part is mandatory. DateDiff2 output such as
    ''' P1Y1M4D fits the second form while the years stay below 100; CalcTotalDays parses only the
    ''' Y/M/D form.
    ''' </summary>
    Public Const REGEX_ANTIGUEDAD As String = "^(P(([1-9][0-9]{0,3})|0)W|P([1-9][0-9]?Y)?(([1-9]|1[012])M)?(0|[1-9]|[12][0-9]|3[01])D)$"
    ''' <summary>
    ''' yyyy-MM-ddTHH:mm:ss with no fraction or zone, the same shape Date2Str produces with
    ''' DateFrmt.ISO8601Sortable_s; days 01–31 are accepted for every month.
    ''' </summary>
    Public Const REGEX_DATE_FULL As String = "^[0-9]{4}-(0[1-9]|1[0-2])-(0[1-9]|[12][0-9]|3[01])T(([01][0-9]|2[0-3]):[0-5][0-9]:[0-5][0-9])$"
    ''' <summary>
    ''' Date-only yyyy-MM-dd, with the same month and day ranges as REGEX_DATE_FULL.
    ''' </summary>
    Public Const REGEX_DATE_SHORT As String = "^[0-9]{4}-(0[1-9]|1[0-2])-(0[1-9]|[12][0-9]|3[01])$"
    Public Const REGEX_CONFIRMACION As String = "^[0-9a-zA-Z]{5}$"
    ''' <summary>
    ''' Checks CURP structure: four letters (the second a vowel or X), a YYMMDD date, sex H or M,
    ''' one of the listed two-letter state codes, three consonants, then a letter or digit and a
    ''' final digit.
    ''' </summary>
    Public Const REGEX_CURP As String = "^[A-Z][AEIOUX][A-Z]{2}[0-9]{2}(0[1-9]|1[012])(0[1-9]|[12][0-9]|3[01])[MH]([ABCMTZ]S|[BCJMOT]C|[CNPST]L|[GNQ]T|[GQS]R|C[MH]|[MY]N|[DH]G|NE|VZ|DF|SP)[BCDFGHJ-NP-TV-Z]{3}[0-9A-Z][0-9]$"
    ''' <summary>
    ''' Three or four letters (Ñ and &amp; allowed), a YYMMDD date and three letters or digits, so
    ''' the three-letter form is 12 characters long and the four-letter form is 13.
    ''' </summary>
    Public Const REGEX_RFC As String = "^([A-ZÑ&]{3,4}([0-9]{2})(0[1-9]|1[0-2])(0[1-9]|1[0-9]|2[0-9]|3[0-1])[A-ZÑ\d]{3})$"
    Public Const REGEX_UUID As String = "^[a-f0-9A-F]{8}-[a-f0-9A-F]{4}-[a-f0-9A-F]{4}-[a-f0-9A-F]{4}-[a-f0-9A-F]{12}$"
    ''' <summary>
    ''' Accepts either a UUID in the REGEX_UUID form or three digit groups of 3, 2 and 9 digits
    ''' joined by hyphens.
    ''' </summary>
    Public Const REGEX_ID_DOCUMENTO As String = "^(([a-f0-9A-F]{8}-[a-f0-9A-F]{4}-[a-f0-9A-F]{4}-[a-f0-9A-F]{4}-[a-f0-9A-F]{12})|([0-9]{3}-[0-9]{2}-[0-9]{9}))$"
    Public Const REGEX_CP As String = "^\d{5}$"
    ''' <summary>
    ''' Local part of word characters and hyphens in dot-separated runs, then a domain of one or
    ''' more labels ending in a final label of 2–7 letters.
    ''' </summary>
    Public Const REGEX_EMAIL As String = "^[\w-]+(?:\.[\w-]+)*@(?:[\w-]+\.)+[a-zA-Z]{2,7}$"
    ''' <summary>
    ''' The [^|]{1,N} patterns here and below cap a text field at N characters and forbid PIPE,
    ''' which separates the fields of the original string.
    ''' </summary>
    Public Const REGEX_SERIE As String = "^[^|]{1,25}$"
    ''' <summary>
    ''' Up to 18 integer digits and an optional fraction of 1–6 digits, with no sign and no group
    ''' separators; REGEX_IMPORTE is the same pattern.
    ''' </summary>
    Public Const REGEX_TIPO_CAMBIO As String = "^[0-9]{1,18}(\.([0-9]{1,6}))?$"
    Public Const REGEX_FOLIO As String = "^[^|]{1,40}$"
    Public Const REGEX_NO_CERTIFICADO As String = "^[0-9]{20}$"
    Public Const REGEX_CONDICIONES_DE_PAGO As String = "^[^|]{1,1000}$"
    Public Const REGEX_UNIDAD As String = "^[^|]{1,20}$"
    ''' <summary>
    ''' Four digit groups of 2, 2, 4 and 7 digits separated by exactly two spaces, for example 15
    ''' 48  3009  0001234.
    ''' </summary>
    Public Const REGEX_NUMERO_PEDIMENTO As String = "^[0-9]{2}  [0-9]{2}  [0-9]{4}  [0-9]{7}$"
    Public Const REGEX_CUENTA_PREDIAL As String = "^[0-9]{1,150}$"
    Public Const REGEX_NOM_BANCO_ORD_EXT As String = "^[^|]{1,300}$"
    Public Const REGEX_NOMBRE As String = "^[^|]{1,254}$"
    Public Const REGEX_NO_IDENTIFICACION As String = "^[^|]{1,100}$"
    Public Const REGEX_DESCRIPCION As String = "^[^|]{1,1000}$"
    Public Const REGEX_IMPORTE As String = "^[0-9]{1,18}(\.[0-9]{1,6})?$"
    ''' <summary>
    ''' Like REGEX_IMPORTE but with at most two decimals, so 10.5 and 10.50 pass while 10.505 fails.
    ''' </summary>
    Public Const REGEX_IMPORTE_MXN As String = "^[0-9]{1,18}(\.[0-9]{1,2})?$"
#End Region

    Public Const CBB_URL As String = "https://verificacfdi.facturaelectronica.sat.gob.mx/default.aspx"
#Region "Constantes xsd/xslt's"
    ''' <summary>
    ''' XML Schema instance namespace, the one that owns the schemaLocation attribute;
    ''' NAMESPACE_SCHEMA_LOCATION holds the same text as SCHEMALOCATION_CFDI_33.
    ''' </summary>
    Public Const NAMESPACE_SCHEMA_INSTANCE As String = "http://www.w3.org/2001/XMLSchema-instance"
    Public Const NAMESPACE_SCHEMA_LOCATION As String = "http://www.sat.gob.mx/cfd/3 http://www.sat.gob.mx/sitio_internet/cfd/3/cfdv33.xsd"

    Public Const XSLT_CFD33 As String = "cfdv33.xslt"
    Public Const XSLT_RETENCION As String = "retencionpagov1.xslt"
    Public Const XSLT_TFD As String = "TimbreFiscalDigital.xslt"
    Public Const XSLT_TFD11 As String = "TimbreFiscalDigitalv11.xslt"

    ''' <summary>
    ''' Each complement below has a namespace URI, a schemaLocation value made of that URI, a space
    ''' and the remote XSD location, and a local XSD file name; some also add a catalog XSD named
    ''' XSD_CAT_*.
    ''' </summary>
    Public Const NAMESPACE_ACREDITAMIENTO_IEPS_10 As String = "http://www.sat.gob.mx/acreditamiento"
    Public Const SCHEMALOCATION_ACREDITAMIENTO_IEPS_10 As String = "http://www.sat.gob.mx/acreditamiento http://www.sat.gob.mx/sitio_internet/cfd/acreditamiento/AcreditamientoIEPS10.xsd"
    Public Const XSD_ACREDITAMIENTO_IEPS_10 As String = "AcreditamientoIEPS10.xsd"

    Public Const NAMESPACE_AEROLINEAS As String = "http://www.sat.gob.mx/aerolineas"
    Public Const SCHEMALOCATION_AEROLINEAS As String = "http://www.sat.gob.mx/aerolineas http://www.sat.gob.mx/sitio_internet/cfd/aerolineas/aerolineas.xsd"
    Public Const XSD_AEROLINEAS As String = "aerolineas.xsd"

    Public Const NAMESPACE_ARRENDAMIENTO As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/arrendamientoenfideicomiso"
    Public Const SCHEMALOCATION_ARRENDAMIENTO As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/arrendamientoenfideicomiso http://www.sat.gob.mx/esquemas/retencionpago/1/arrendamientoenfideicomiso/arrendamientoenfideicomiso.xsd"
    Public Const XSD_ARRENDAMIENTO As String = "arrendamientoenfideicomiso.xsd"

    Public Const NAMESPACE_ARTE_ANTIGUEDADES As String = "http://www.sat.gob.mx/arteantiguedades"
    Public Const SCHEMALOCATION_ARTE_ANTIGUEDADES As String = "http://www.sat.gob.mx/arteantiguedades http://www.sat.gob.mx/sitio_internet/cfd/arteantiguedades/obrasarteantiguedades.xsd"
    Public Const XSD_ARTE_ANTIGUEDADES As String = "obrasarteantiguedades.xsd"

    Public Const NAMESPACE_CCE_11 As String = "http://www.sat.gob.mx/ComercioExterior11"
    Public Const SCHEMALOCATION_CCE_11 As String = "http://www.sat.gob.mx/ComercioExterior11 http://www.sat.gob.mx/sitio_internet/cfd/ComercioExterior11/ComercioExterior11.xsd"
    Public Const XSD_CCE_11 As String = "comercioExterior11.xsd"
    Public Const XSD_CAT_CCE_11 As String = "catComExt.xsd"

    Public Const NAMESPACE_CERTIFICADO_DESTRUCCION As String = "http://www.sat.gob.mx/certificadodestruccion"
    Public Const SCHEMALOCATION_CERTIFICADO_DESTRUCCION As String = "http://www.sat.gob.mx/certificadodestruccion http://www.sat.gob.mx/sitio_internet/cfd/certificadodestruccion/certificadodedestruccion.xsd"
    Public Const XSD_CERTIFICADO_DESTRUCCION As String = "certificadodedestruccion.xsd"

    ''' <summary>
    ''' CFDI_32 and CFDI_33 share one namespace URI; only the schemaLocation value and the XSD file
    ''' name tell them apart.
    ''' </summary>
    Public Const NAMESPACE_CFDI_32 As String = "http://www.sat.gob.mx/cfd/3"
    Public Const SCHEMALOCATION_CFDI_32 As String = "http://www.sat.gob.mx/cfd/3 http://www.sat.gob.mx/sitio_internet/cfd/3/cfdv32.xsd"
    Public Const XSD_CFDI_32 As String = "cfdv32.xsd"

    Public Const NAMESPACE_CFDI_33 As String = "http://www.sat.gob.mx/cfd/3"
    Public Const SCHEMALOCATION_CFDI_33 As String = "http://www.sat.gob.mx/cfd/3 http://www.sat.gob.mx/sitio_internet/cfd/3/cfdv33.xsd"
    Public Const XSD_CFDI_33 As String = "cfdv33.xsd"
    Public Const XSD_CAT_CFDI_33 As String = "catCFDI.xsd"
    Public Const XSD_TD_CFDI_33 As String = "tdCFDI.xsd"

    Public Const NAMESPACE_CONSUMO_COMBUSTIBLES As String = "http://www.sat.gob.mx/consumodecombustibles"
    Public Const SCHEMALOCATION_CONSUMO_COMBUSTIBLES As String = "http://www.sat.gob.mx/consumodecombustibles http://www.sat.gob.mx/sitio_internet/cfd/consumodecombustibles/consumodecombustibles.xsd"
    Public Const XSD_CONSUMO_COMBUSTIBLES As String = "consumodecombustibles.xsd"

    Public Const NAMESPACE_CONSUMO_COMBUSTIBLES11 As String = "http://www.sat.gob.mx/ConsumoDeCombustibles11"
    Public Const SCHEMALOCATION_CONSUMO_COMBUSTIBLES11 As String = "http://www.sat.gob.mx/ConsumoDeCombustibles11 http://www.sat.gob.mx/sitio_internet/cfd/ConsumoDeCombustibles/consumodeCombustibles11.xsd"
    Public Const XSD_CONSUMO_COMBUSTIBLES11 As String = "consumodecombustibles11.xsd"
    Public Const XSD_CAT_CONSUMO_COMBUSTIBLES11 As String = "catCombustible.xsd"

    Public Const NAMESPACE_DETALLISTA As String = "http://www.sat.gob.mx/detallista"
    Public Const SCHEMALOCATION_DETALLISTA As String = "http://www.sat.gob.mx/detallista http://www.sat.gob.mx/sitio_internet/cfd/detallista/detallista.xsd"
    Public Const XSD_DETALLISTA As String = "detallista.xsd"

    Public Const NAMESPACE_DIVISAS As String = "http://www.sat.gob.mx/divisas"
    Public Const SCHEMALOCATION_DIVISAS As String = "http://www.sat.gob.mx/divisas http://www.sat.gob.mx/sitio_internet/cfd/divisas/Divisas.xsd"
    Public Const XSD_DIVISAS As String = "divisas.xsd"

    Public Const NAMESPACE_DONAT_11 As String = "http://www.sat.gob.mx/donat"
    Public Const SCHEMALOCATION_DONAT_11 As String = "http://www.sat.gob.mx/donat http://www.sat.gob.mx/sitio_internet/cfd/donat/donat11.xsd"
    Public Const XSD_DONAT_11 As String = "donat11.xsd"
    Public Const NAMESPACE_ECC_11 As String = "http://www.sat.gob.mx/EstadoDeCuentaCombustible"
    Public Const SCHEMALOCATION_ECC_11 As String = "http://www.sat.gob.mx/EstadoDeCuentaCombustible http://www.sat.gob.mx/sitio_internet/cfd/EstadoDeCuentaCombustible/ecc11.xsd"
    Public Const XSD_ECC_11 As String = "ecc11.xsd"

    Public Const NAMESPACE_ECC_12 As String = "http://www.sat.gob.mx/EstadoDeCuentaCombustible12"
    Public Const SCHEMALOCATION_ECC_12 As String = "http://www.sat.gob.mx/EstadoDeCuentaCombustible12 http://www.sat.gob.mx/sitio_internet/cfd/EstadoDeCuentaCombustible/ecc12.xsd "
    Public Const XSD_ECC_12 As String = "ecc12.xsd"


    Public Const NAMESPACE_IEDU As String = "http://www.sat.gob.mx/iedu"
    Public Const SCHEMALOCATION_IEDU As String = "http://www.sat.gob.mx/iedu http://www.sat.gob.mx/sitio_internet/cfd/iedu/iedu.xsd"
    Public Const XSD_IEDU As String = "iedu.xsd"

    Public Const NAMESPACE_IMPUESTOS_LOCALES As String = "http://www.sat.gob.mx/implocal"
    Public Const SCHEMALOCATION_IMPUESTOS_LOCALES As String = "http://www.sat.gob.mx/implocal http://www.sat.gob.mx/sitio_internet/cfd/implocal/implocal.xsd"
    Public Const XSD_IMPUESTOS_LOCALES As String = "implocal.xsd"

    Public Const NAMESPACE_INE_11 As String = "http://www.sat.gob.mx/ine"
    Public Const SCHEMALOCATION_INE_11 As String = "http://www.sat.gob.mx/ine http://www.sat.gob.mx/sitio_internet/cfd/ine/ine11.xsd"
    Public Const XSD_INE_11 As String = "ine11.xsd"

    Public Const NAMESPACE_LEYENDAS_FISCALES As String = "http://www.sat.gob.mx/leyendasFiscales"
    Public Const SCHEMALOCATION_LEYENDAS_FISCALES As String = "http://www.sat.gob.mx/leyendasFiscales http://www.sat.gob.mx/sitio_internet/cfd/leyendasFiscales/leyendasFisc.xsd"
    Public Const XSD_LEYENDAS_FISCALES As String = "leyendasFisc.xsd"

    Public Const NAMESPACE_NOMINA_11 As String = "http://www.sat.gob.mx/nomina"
    Public Const SCHEMALOCATION_NOMINA_11 As String = "http://www.sat.gob.mx/nomina http://www.sat.gob.mx/sitio_internet/cfd/nomina/nomina11.xsd"
    Public Const XSD_NOMINA_11 As String = "nomina11.xsd"

    Public Const NAMESPACE_NOMINA_12 As String = "http://www.sat.gob.mx/nomina12"
    Public Const SCHEMALOCATION_NOMINA_12 As String = "http://www.sat.gob.mx/nomina12 http://www.sat.gob.mx/sitio_internet/cfd/nomina/nomina12.xsd"
    Public Const XSD_NOMINA_12 As String = "nomina12.xsd"
    Public Const XSD_CAT_NOMINA_12 As String = "catNomina.xsd"

    Public Const NAMESPACE_NOTARIOS_PUBLICOS As String = "http://www.sat.gob.mx/notariospublicos"
    Public Const SCHEMALOCATION_NOTARIOS_PUBLICOS As String = "http://www.sat.gob.mx/notariospublicos http://www.sat.gob.mx/sitio_internet/cfd/notariospublicos/notariospublicos.xsd"
    Public Const XSD_NOTARIOS_PUBLICOS As String = "notariospublicos.xsd"

    Public Const NAMESPACE_PAGOS_10 As String = "http://www.sat.gob.mx/Pagos" 'xmlns:pago10="http://www.sat.gob.mx/Pagos"
    Public Const SCHEMALOCATION_PAGOS_10 As String = "http://www.sat.gob.mx/Pagos http://www.sat.gob.mx/sitio_internet/cfd/Pagos/Pagos10.xsd"
    Public Const XSD_PAGOS_10 As String = "pagos10.xsd"
    Public Const XSD_CAT_PAGOS_10 As String = "catPagos.xsd"

    Public Const NAMESPACE_PAGO_EN_ESPECIE As String = "http://www.sat.gob.mx/pagoenespecie"
    Public Const SCHEMALOCATION_PAGO_EN_ESPECIE As String = "http://www.sat.gob.mx/pagoenespecie http://www.sat.gob.mx/sitio_internet/cfd/pagoenespecie/pagoenespecie.xsd"
    Public Const XSD_PAGO_EN_ESPECIE As String = "pagoenespecie.xsd"

    Public Const NAMESPACE_PFIC As String = "http://www.sat.gob.mx/pfic"
    Public Const SCHEMALOCATION_PFIC As String = "http://www.sat.gob.mx/pfic http://www.sat.gob.mx/sitio_internet/cfd/pfic/pfic.xsd"
    Public Const XSD_PFIC As String = "pfic.xsd"

    Public Const NAMESPACE_PSGECFD As String = "http://www.sat.gob.mx/psgecfd"
    Public Const SCHEMALOCATION_PSGECFD As String = "http://www.sat.gob.mx/psgecfd http://www.sat.gob.mx/sitio_internet/cfd/psgecfd/psgecfd.xsd"
    Public Const XSD_PSGECFD As String = "psgecfd.xsd"

    Public Const NAMESPACE_REGISTRO_FISCAL As String = "http://www.sat.gob.mx/registrofiscal"
    Public Const SCHEMALOCATION_REGISTRO_FISCAL As String = "http://www.sat.gob.mx/registrofiscal http://www.sat.gob.mx/sitio_internet/cfd/cfdiregistrofiscal/cfdiregistrofiscal.xsd"
    Public Const XSD_REGISTRO_FISCAL As String = "cfdiregistrofiscal.xsd"

    Public Const NAMESPACE_RENOVACION_VEHICULOS As String = "http://www.sat.gob.mx/renovacionysustitucionvehiculos"
    Public Const SCHEMALOCATION_RENOVACION_VEHICULOS As String = "http://www.sat.gob.mx/renovacionysustitucionvehiculos http://www.sat.gob.mx/sitio_internet/cfd/renovacionysustitucionvehiculos/renovacionysustitucionvehiculos.xsd"
    Public Const XSD_RENOVACION_VEHICULOS As String = "renovacionysustitucionvehiculos.xsd"

    Public Const NAMESPACE_SERVICIOS_PARCIALES_CONSTRUCCION As String = "http://www.sat.gob.mx/servicioparcialconstruccion"
    Public Const SCHEMALOCATION_SERVICIOS_PARCIALES_CONSTRUCCION As String = "http://www.sat.gob.mx/servicioparcialconstruccion http://www.sat.gob.mx/sitio_internet/cfd/servicioparcialconstruccion/servicioparcialconstruccion.xsd"
    Public Const XSD_SERVICIOS_PARCIALES_CONSTRUCCION As String = "servicioparcialconstruccion.xsd"

    Public Const NAMESPACE_SPEI As String = "http://www.sat.gob.mx/spei"
    Public Const SCHEMALOCATION_SPEI As String = "http://www.sat.gob.mx/spei http://www.sat.gob.mx/sitio_internet/cfd/spei/spei.xsd"
    Public Const XSD_SPEI As String = "spei.xsd"

    Public Const NAMESPACE_TERCEROS_11 As String = "http://www.sat.gob.mx/terceros"
    Public Const SCHEMALOCATION_TERCEROS_11 As String = "http://www.sat.gob.mx/terceros http://www.sat.gob.mx/sitio_internet/cfd/terceros/terceros11.xsd"
    Public Const XSD_TERCEROS_11 As String = "terceros11.xsd"

    ''' <summary>
    ''' The TIMBREFISCALDIGITAL and TIMBREFISCALDIGITAL_11 constants share one namespace URI and
    ''' differ only in schemaLocation and XSD file name.
    ''' </summary>
    Public Const NAMESPACE_TIMBREFISCALDIGITAL As String = "http://www.sat.gob.mx/TimbreFiscalDigital"
    Public Const SCHEMALOCATION_TIMBREFISCALDIGITAL As String = "http://www.sat.gob.mx/TimbreFiscalDigital http://www.sat.gob.mx/sitio_internet/cfd/TimbreFiscalDigital/TimbreFiscalDigital.xsd"
    Public Const XSD_TIMBREFISCALDIGITAL As String = "tfd.xsd"

    Public Const NAMESPACE_TIMBREFISCALDIGITAL_11 As String = "http://www.sat.gob.mx/TimbreFiscalDigital"
    Public Const SCHEMALOCATION_TIMBREFISCALDIGITAL_11 As String = "http://www.sat.gob.mx/TimbreFiscalDigital http://www.sat.gob.mx/sitio_internet/cfd/TimbreFiscalDigital/TimbreFiscalDigitalv11.xsd"
    Public Const XSD_TIMBREFISCALDIGITAL_11 As String = "TimbreFiscalDigitalv11.xsd"

    Public Const NAMESPACE_TURISTA As String = "http://www.sat.gob.mx/TuristaPasajeroExtranjero"
    Public Const SCHEMALOCATION_TURISTA As String = "http://www.sat.gob.mx/TuristaPasajeroExtranjero http://www.sat.gob.mx/sitio_internet/cfd/TuristaPasajeroExtranjero/TuristaPasajeroExtranjero.xsd"
    Public Const XSD_TURISTA As String = "TuristaPasajeroExtranjero.xsd"

    Public Const NAMESPACE_VALES_DE_DESPENSA As String = "http://www.sat.gob.mx/valesdedespensa"
    Public Const SCHEMALOCATION_VALES_DE_DESPENSA As String = "http://www.sat.gob.mx/valesdedespensa http://www.sat.gob.mx/sitio_internet/cfd/valesdedespensa/valesdedespensa.xsd"
    Public Const XSD_VALES_DE_DESPENSA As String = "valesdedespensa.xsd"

    Public Const NAMESPACE_VEHICULOS_USADO As String = "http://www.sat.gob.mx/vehiculousado"
    Public Const SCHEMALOCATION_VEHICULOS_USADO As String = "http://www.sat.gob.mx/vehiculousado http://www.sat.gob.mx/sitio_internet/cfd/vehiculousado/vehiculousado.xsd"
    Public Const XSD_VEHICULOS_USADO As String = "vehiculousado.xsd"

    Public Const NAMESPACE_VENTA_VEHICULOS_11 As String = "http://www.sat.gob.mx/ventavehiculos"
    Public Const SCHEMALOCATION_VENTA_VEHICULOS_11 As String = "http://www.sat.gob.mx/ventavehiculos http://www.sat.gob.mx/sitio_internet/cfd/ventavehiculos/ventavehiculos11.xsd"
    Public Const XSD_VENTA_VEHICULOS_11 As String = "ventavehiculos11.xsd"

    Public Const NAMESPACE_GCEH_10 As String = "http://www.sat.gob.mx/GastosHidrocarburos10" 'xmlns:gceh10="http://www.sat.gob.mx/GastosHidrocarburos10"
    Public Const SCHEMALOCATION_GCEH_10 As String = "http://www.sat.gob.mx/GastosHidrocarburos10 http://www.sat.gob.mx/sitio_internet/cfd/GastosHidrocarburos10/GastosHidrocarburos10.xsd"
    Public Const XSD_GCEH_10 As String = "GastosHidrocarburos10.xsd"
    ''' <summary>
    ''' XSD_INGRESOS_HIPOTECARIOS holds the same file name as XSD_INGRESOS_HIDROCARBUROS below, so
    ''' both refer to one file.
    ''' </summary>
    Public Const XSD_INGRESOS_HIPOTECARIOS As String = "IngresosHidrocarburos.xsd"
    Public Const XSD_CAT_GCEH_10 As String = "catHidrocarburos.xsd"

    Public Const NAMESPACE_INGRESOS_HIDROCARBUROS As String = "http://www.sat.gob.mx/IngresosHidrocarburos10"
    Public Const SCHEMALOCATION_INGRESOS_HIDROCARBUROS As String = "http://www.sat.gob.mx/IngresosHidrocarburos10 http://www.sat.gob.mx/sitio_internet/cfd/IngresosHidrocarburos10/IngresosHidrocarburos.xsd"
    Public Const XSD_INGRESOS_HIDROCARBUROS As String = "IngresosHidrocarburos.xsd"

    Public Const NAMESPACE_DIVIDENDOS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/dividendos"
    Public Const SCHEMALOCATION_DIVIDENDOS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/dividendos http://www.sat.gob.mx/esquemas/retencionpago/1/dividendos/dividendos.xsd"
    Public Const XSD_DIVIDENDOS As String = "dividendos.xsd"

    Public Const NAMESPACE_ENAJENACION_DE_ACCIONES As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/enajenaciondeacciones"
    Public Const SCHEMALOCATION_ENAJENACION_DE_ACCIONES As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/enajenaciondeacciones http://www.sat.gob.mx/esquemas/retencionpago/1/enajenaciondeacciones/enajenaciondeacciones.xsd"
    Public Const XSD_ENAJENACION_DE_ACCIONES As String = "enajenaciondeacciones.xsd"

    Public Const NAMESPACE_FIDEICOMISO As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/fideicomisonoempresarial"
    Public Const SCHEMALOCATION_FIDEICOMISO As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/fideicomisonoempresarial http://www.sat.gob.mx/esquemas/retencionpago/1/fideicomisonoempresarial/fideicomisonoempresarial.xsd"
    Public Const XSD_FIDEICOMISO As String = "fideicomisonoempresarial.xsd"

    Public Const NAMESPACE_INTERESES As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/intereses"
    Public Const SCHEMALOCATION_INTERESES As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/intereses http://www.sat.gob.mx/esquemas/retencionpago/1/intereses/intereses.xsd"
    Public Const XSD_INTERESES As String = "intereses.xsd"

    Public Const NAMESPACE_INTERESES_HIPOTECARIOS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/intereseshipotecarios"
    Public Const SCHEMALOCATION_INTERESES_HIPOTECARIOS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/intereseshipotecarios http://www.sat.gob.mx/esquemas/retencionpago/1/intereseshipotecarios/intereseshipotecarios.xsd"
    Public Const XSD_INTERESES_HIPOTECARIOS As String = "intereseshipotecarios.xsd"

    Public Const NAMESPACE_OPERACIONES_CONDERIVADOS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/operacionesconderivados"
    Public Const SCHEMALOCATION_OPERACIONES_CONDERIVADOS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/operacionesconderivados http://www.sat.gob.mx/esquemas/retencionpago/1/operacionesconderivados/operacionesconderivados.xsd"
    Public Const XSD_OPERACIONES_CONDERIVADOS As String = "operacionesconderivados.xsd"

    Public Const NAMESPACE_PAGOS_EXTRANJEROS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/pagosaextranjeros"
    Public Const SCHEMALOCATION_PAGOS_EXTRANJEROS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/pagosaextranjeros http://www.sat.gob.mx/esquemas/retencionpago/1/pagosaextranjeros/pagosaextranjeros.xsd"
    Public Const XSD_PAGOS_EXTRANJEROS As String = "pagosaextranjeros.xsd"

    Public Const NAMESPACE_PLANES_DE_RETIRO As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/planesderetiro"
    Public Const SCHEMALOCATION_PLANES_DE_RETIRO As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/planesderetiro http://www.sat.gob.mx/esquemas/retencionpago/1/planesderetiro/planesderetiro.xsd"
    Public Const XSD_PLANES_DE_RETIRO As String = "planesderetiro.xsd"

    Public Const NAMESPACE_PREMIOS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/premios"
    Public Const SCHEMALOCATION_PREMIOS As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/premios http://www.sat.gob.mx/esquemas/retencionpago/1/premios/premios.xsd"
    Public Const XSD_PREMIOS As String = "premios.xsd"

    ''' <summary>
    ''' The retention namespaces grouped before and after this one use its URI as their prefix;
    ''' XSD_RETENCIONES_10 and XSLT_RETENCION share the base file name retencionpagov1.
    ''' </summary>
    Public Const NAMESPACE_RETENCIONES_10 As String = "http://www.sat.gob.mx/esquemas/retencionpago/1"
    Public Const SCHEMALOCATION_RETENCIONES_10 As String = "http://www.sat.gob.mx/esquemas/retencionpago/1 http://www.sat.gob.mx/esquemas/retencionpago/1/retencionpagov1.xsd"
    Public Const XSD_RETENCIONES_10 As String = "retencionpagov1.xsd"
    Public Const XSD_CAT_RETENCIONES_10 As String = "catRetenciones.xsd"

    Public Const NAMESPACE_SECTOR_FINANCIERO As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/sectorfinanciero"
    Public Const SCHEMALOCATION_SECTOR_FINANCIERO As String = "http://www.sat.gob.mx/esquemas/retencionpago/1/sectorfinanciero http://www.sat.gob.mx/esquemas/retencionpago/1/sectorfinanciero/sectorfinanciero.xsd"
    Public Const XSD_SECTOR_FINANCIERO As String = "sectorfinanciero.xsd"
#End Region
#End Region

    ''' <summary>
    ''' Each member name ends in an underscore followed by a .NET date format string. Date2Str cuts
    ''' out the text after the underscore and passes it to Date.ToString, so renaming a member
    ''' changes the output format.
    ''' </summary>
    Public Enum DateFrmt
        ShortDateShortTime_g
        AMPMDesignator_tt
        DateTimeUniversal_U
        DayNumber_dd
        Era_gg
        Hours12_hh
        Hours24_HH
        ISO8601Sortable_s
        ISO8601UniversalSortable_u
        LongDateLongTime_F
        LongDateShortTime_f
        LongDate_D
        LongDayName_dddd
        LongMonthName_MMMM
        LongTime_T
        Minutes_mm
        MonthAndDay_M
        MonthNumber_MM
        RFC1123_R
        Seconds_ss
        ShortDateLongTime_G
        ShortDate_d
        ShortDayName_ddd
        ShortMonthName_MMM
        ShortTime_t
        TimeZoneHoursAndMinutes_zzz
        TimeZoneHours_zz
        YearAndMonth_Y
    End Enum

    ''' <summary>
    ''' Message kinds for FormatErrorMsg, which maps each of these 15 values to a Spanish sentence.
    ''' </summary>
    Public Enum ValidationErrType
        AttributeIsEmpty
        AttributeNeedsToBeTrimmed
        AttrRequired
        AttrNotRequired
        AttrNotPermitted
        AttrNotInCatalog
        Invalido
        MultipleDefinitions
        NodeRequired
        NodeNotRequired
        NodeNotPermitted
        WrongFormat
        WrongNumberOfDecimals
        WrongValue
        WrongNumberOfNodes
    End Enum


    ''' <summary>
    ''' Text labels for hash algorithm names, not algorithm objects.
    ''' </summary>
    Public Class HashAlg
        Public Const SHA1 As String = "SHA-1"
        Public Const SHA256 As String = "SHA-256"
    End Class


#Region "MANIPULACION DE FECHAS Y HORAS (sin formato )"
    ' ---------------------------------------------------------------------------------
    '
    '   s u b   D a t e D i f f 2
    '
    '   FUNCIONALIDAD
    '       Calcula la diferencia entre dos fechas (antigüedad)
    '
    '   ENTRADAS
    '       Date1       Fecha de inicio
    '       Date2       Fecha de fin
    '
    '   REGRESA
    '       String      de la forma P999Y99M99D donde los números al centro
    '                   representan años, meses o dias (respectivamente).  Si
    '                   son 0 el rubro es omitido.  Por ejemplo, 32 dias de
    '                   diferencia regresaría P1M2D.
    '
    '   NOTAS
    '       - Esta funcion se considera estándar para el SAT
    '
    '   HISTORIA
    '
    '       21 jun 2011     (Ajustes para que la manera de operar esta función sea igual a la del SAT)
    '
    ' ---------------------------------------------------------------------------------
    Public Shared Function DateDiff2(ByVal date1 As Date, ByVal date2 As Date) As String
        Try
            Dim antig As String = "P"
            Dim dif As Decimal = 0
            Dim d As Integer = 0
            Dim m As Integer = 0
            Dim y As Integer = 0

            ' Swapping the dates makes the argument order irrelevant, so the day count is never
            ' negative.
            If date1 > date2 Then
                Dim tmpDate As Date = date2
                date2 = date1
                date1 = tmpDate
            End If

            'Se incluye el día final en el rango de fechas
            date2 = date2.AddDays(1)
            ' Truncating TotalDays drops any time of day; together with the added day, two equal
            ' dates yield 1 day, so the smallest result is P1D.
            dif = Utilities.CDec2(Math.Truncate(date2.Subtract(date1).TotalDays))

            ' Years use an average of 365.25 days and months 30.4375 (365.25/12). Example: 400
            ' days gives y=1 with remainder 34.75, then m=1 with remainder 4.3125, then d=4, so
            ' the result is P1Y1M4D.
            y = Utilities.CInt2(Math.Truncate(dif / 365.25))
            dif = Utilities.CDec2(dif - y * 365.25)
            m = Utilities.CInt2(Math.Truncate(dif / 30.4375))
            dif = Utilities.CDec2(dif - m * 30.4375)
            ' Truncation keeps d between 0 and 30, because the remainder is below 30.4375, and
            ' keeps m between 0 and 11, because the year remainder is below 12 average months.
            d = Utilities.CInt2(Math.Truncate(dif))

            ' Zero years and zero months are left out, but days are always written, so 30 days
            ' yields P30D and 31 days yields P1M0D.
            If y > 0 Then antig = String.Format("{0}{1}Y", antig, y)
            If m > 0 Then antig = String.Format("{0}{1}M", antig, m)
            antig = String.Format("{0}{1}D", antig, d)

            Return antig
        Catch ex As Exception
            ' A caught exception returns P0D, a value the normal path cannot produce because at
            ' least one day is always counted.
            Return "P0D"
        End Try
    End Function

    ''' <summary>
    ''' Revisa las fechas del CFDI33 y el periodo de tiempo de la retención
    ''' </summary>
    ''' <param name="inicio"></param>
    ''' <param name="fin"></param>
    ''' <param name="antiguedad"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalcTotalDays(ByVal inicio As Date, ByVal fin As Date, ByVal antiguedad As String) As Boolean
        ' Returns True when the Y/M/D duration in antiguedad is no longer than the inclusive day
        ' span from inicio to fin, using the same averages as DateDiff2. antiguedad must contain a
        ' D, because otherwise IndexOf gives -1 and Substring throws; the week form P<n>W is not
        ' parsed.
        Dim years As String = ""
        Dim yearInt As Integer = 0
        Dim months As String = ""
        Dim monthInt As Integer = 0
        Dim days As String = ""
        Dim dayInt As Integer = 0
        Dim start As Integer = 0
        Dim endC As Integer = 0

        ' Counts the end day, as DateDiff2 does.
        fin = fin.AddDays(1)
        '//Año
        If antiguedad.Contains("Y") Then
            ' Years are the digits between P and Y, for example 12 in P12Y3D.
            start = antiguedad.IndexOf("P") + 1
            endC = antiguedad.IndexOf("Y")
            years = antiguedad.Substring(start, endC - start)
            yearInt = System.Convert.ToInt32(years)
        Else
            yearInt = 0
        End If

        '//Meses
        If antiguedad.Contains("Y") Then
            ' With a Y present, months lie between Y and M; without a Y they lie between P and M;
            ' a missing M gives 0.
            start = antiguedad.IndexOf("Y") + 1
            If antiguedad.Contains("M") Then
                endC = antiguedad.IndexOf("M")
                months = antiguedad.Substring(start, endC - start)
                monthInt = System.Convert.ToInt32(months)
            Else
                monthInt = 0
            End If
        Else
            If Not antiguedad.Contains("Y") Then
                If antiguedad.Contains("M") Then
                    start = antiguedad.IndexOf("P") + 1
                    endC = antiguedad.IndexOf("M")
                    months = antiguedad.Substring(start, endC - start)
                    monthInt = System.Convert.ToInt32(months)
                Else
                    monthInt = 0
                End If
            End If
        End If

        '//Dias
        If antiguedad.Contains("M") Then
            ' Days are read from just after the last unit before D: after M if present, otherwise
            ' after Y, otherwise after P, so both P1Y4D and P4D give 4.
            start = antiguedad.IndexOf("M") + 1
            endC = antiguedad.IndexOf("D")
            days = antiguedad.Substring(start, endC - start)
            dayInt = System.Convert.ToInt32(days)
        Else
            If antiguedad.Contains("Y") Then
                start = antiguedad.IndexOf("Y") + 1
                endC = antiguedad.IndexOf("D")
                days = antiguedad.Substring(start, endC - start)
                dayInt = System.Convert.ToInt32(days)
            Else
                start = antiguedad.IndexOf("P") + 1
                endC = antiguedad.IndexOf("D")
                days = antiguedad.Substring(start, endC - start)
                dayInt = System.Convert.ToInt32(days)
            End If
        End If

        ' Whole-day inclusive span; for 2020-01-01 to 2021-02-04 it is 401.
        Dim DiffDays As Decimal = Utilities.CDec2(Math.Truncate(fin.Subtract(inicio).TotalDays))
        ' The span modulo the average month; for 401 it is 401 − 13 × 30.4375 = 5.3125, whose
        ' fraction 0.3125 leaves DiffDays unchanged.
        Dim row As Decimal = Utilities.CDec2(DiffDays Mod 30.4375)

        Dim decMonth = row - Math.Truncate(row)

        ' When the leftover fraction is 0.5 or more, the span is shortened by one day; for 31 days
        ' the remainder is 0.5625, so DiffDays becomes 30.
        If decMonth >= 0.5 Then DiffDays -= 1

        ' Converts the parsed duration back to days with the same averages and truncates: P1Y1M4D
        ' gives trunc(365.25 + 30.4375 + 4) = 399, which is at most 401, so the example above
        ' returns True.
        Dim totalDaysToday As Decimal = Utilities.CDec2(Math.Truncate(yearInt * 365.25 + (monthInt * 30.4375) + dayInt))

        If totalDaysToday <= DiffDays Then Return True Else Return False
    End Function

    ' ---------------------------------------------------------------------------------
    '
    '   s u b   D a t e 2 S t r
    '
    Public Shared Function Date2Str(ByVal [date] As Date, ByVal frmt As Utilities.DateFrmt) As String
        ' The format is everything after the first underscore in the member name; each DateFrmt
        ' member has exactly one, so ShortDate_d becomes d and LongDayName_dddd becomes dddd.
        Dim posInit As Integer = frmt.ToString.IndexOf("_", StringComparison.Ordinal)
        Dim maxLen As Integer = frmt.ToString.Length
        ' One-letter results such as d, D or s are standard .NET format specifiers, while longer
        ' ones such as dddd or MMMM are custom patterns.
        Dim sFrmt = frmt.ToString.Substring(posInit + 1, maxLen - posInit - 1)
        Return [date].ToString(sFrmt)
    End Function

    ''' <summary>
    ''' Overload for callers that already hold a format string; it is passed to Date.ToString
    ''' unchanged.
    ''' </summary>
    Public Shared Function Date2Str(ByVal [date] As Date, ByVal frmt As String) As String
        Return [date].ToString(frmt)
    End Function

    ' ---------------------------------------------------------------------------------
    '   F u n c t i o n   L a s t D a y O f M o n t h
    '
    '   COPIED 5/4/2011 Copied right off the web. It works.
    '
    Public Shared Function LastDayOfMonth(ByVal [date] As Date) As Date
        ' Day 0 of the next month resolves to the last day of this month, and month 13 rolls into
        ' January of the next year, so December gives the 31st; any date in February 2024 gives
        ' 2024-02-29 with no time part.
        Return DateSerial([date].Year, [date].Month + 1, 0)
    End Function

    ''' <summary>
    ''' Same rule for a year and month given as numbers; year 2023 with month 2 gives 2023-02-28.
    ''' </summary>
    Public Shared Function LastDayOfMonth(ByVal year As Integer, ByVal month As Integer) As Date
        Return DateSerial(year, month + 1, 0)
    End Function
#End Region

#Region "MANEJO DE CURSOR"
    ' ---------------------------------------------------------------------------------
    '
    '   s u b   B e e p C u s t
    '
    '   FUNCIONALIDAD:  Produces a beeping sound that is used to notify that
    '                   some process is about to happen that the user doesn't know.
    '
    '   ENTRADAS:       freq - frecuencia en Hz
    '                   duration - Duration of sound in milliseconds.
    '
    '   SALIDAS:        The sound.
    '
    Public Shared Sub BeepCust(ByVal freq As Integer, ByVal duration As Integer)

        ' Console.Beep blocks for the whole duration and accepts frequencies from 37 to 32767 Hz;
        ' values outside that range raise ArgumentOutOfRangeException.
        Console.Beep(freq, duration)

    End Sub
    Public Shared Sub BeepHi()
        Console.Beep(2000, 50)
    End Sub
    ''' <summary>
    ''' Long low tone (300 Hz for 500 ms) that ErrHandler plays before showing its dialog.
    ''' </summary>
    Public Shared Sub BeepLo()
        Console.Beep(300, 500)
    End Sub

    ' ---------------------------------------------------------------------------------
    '
    '   s u b   C u r s o r D e f a u l t
    '
    '   Hace el cursor Cursors.default para todos los controles del formulario.
    '
    Public Shared Sub CursorDefault(ByVal frm As Form)
        Dim ctrl As System.Windows.Forms.Control
        ' Only the form's controls are visited, not the form itself, so the form's own Cursor
        ' property stays as it was.
        For Each ctrl In frm.Controls
            ' The exact-type test skips WebBrowser controls and everything inside them; a class
            ' derived from WebBrowser does not match and is walked.
            If ctrl.GetType Is GetType(WebBrowser) Then
            Else
                RecCursorDefault(ctrl)
            End If
        Next
        ' Pumps pending window messages so the cursor change is painted before the caller starts
        ' its work.
        Utilities.DoEvents()
    End Sub

    ' ---------------------------------------------------------------------------------
    '
    '   s u b   C u r s o r W a i t
    '
    '   Hace el cursor CursorWait para todos los controles del formulario.
    '
    Public Shared Sub CursorWait(ByVal frm As Form)
        Dim ctrl As System.Windows.Forms.Control
        For Each ctrl In frm.Controls
            If ctrl.GetType Is GetType(WebBrowser) Then
            Else
                RecCursorWait(ctrl)
            End If
        Next
        Utilities.DoEvents()
    End Sub

    ''' <summary>
    ''' Sets the default cursor on ctrl, then recurses depth-first into its children with the same
    ''' WebBrowser exclusion; the ByRef parameter is never reassigned.
    ''' </summary>
    Private Shared Sub RecCursorDefault(ByRef ctrl As System.Windows.Forms.Control)
        ctrl.Cursor = Cursors.Default
        Dim child As System.Windows.Forms.Control
        For Each child In ctrl.Controls
            If child.GetType Is GetType(WebBrowser) Then
            Else
                RecCursorDefault(child)
                ' Pumping messages after each child keeps the UI responsive on deep control trees,
                ' but it also lets other queued events run in the middle of the walk.
                Utilities.DoEvents()
            End If
        Next
    End Sub

    Private Shared Sub RecCursorWait(ByRef ctrl As System.Windows.Forms.Control)
        ' Mirror of RecCursorDefault that sets WaitCursor; CursorDefault undoes this walk over the
        ' same controls.
        ctrl.Cursor = Cursors.WaitCursor
        Dim child As System.Windows.Forms.Control
        For Each child In ctrl.Controls
            If child.GetType Is GetType(WebBrowser) Then
            Else
                RecCursorWait(child)
                Utilities.DoEvents()
            End If
        Next
    End Sub

    ' ---------------------------------------------------------------------------------
    '
    '   s u b   D o E v e n t s
    '
    Public Shared Sub DoEvents()
        ' Application.DoEvents processes the queued window messages on the calling UI thread, so
        ' user input can re-enter event handlers while a caller is still inside its own method.
        Application.DoEvents()
    End Sub

    ' ---------------------------------------------------------------------------------
    '
    '   s u b   S l e e p
    '
    '   Espera los milisegundos indicados sin congelar la interfaz.
    '
    Public Shared Sub Sleep(ByVal ms As Integer)
        ' Waits in a loop on a Stopwatch while pumping messages, so the UI thread stays responsive
        ' but the CPU stays busy; an ms of 0 or less returns at once.
        Dim sw As New System.Diagnostics.Stopwatch()
        sw.Start()
        While sw.ElapsedMilliseconds < ms
            Utilities.DoEvents()
        End While
        sw.Stop()
    End Sub
#End Region

#Region "DIALOGOS DE INFORMACION Y MENSAJES"
    ' ---------------------------------------------------------------------------------
    '
    '   s u b   M B
    '
    '   Funciona igual que el messagebox de MS, con el título de notificación.
    '
    '   ENTRADAS:
    '       Msg         Mensaje que aparece en la caja de dialogo
    '
    '   HISTORIA:
    '       28 Jun 2013
    '
    Public Shared Sub MB(ByVal msg As String)
        ' msg passes through CStr2 with an empty-string fallback; every box in this region uses
        ' the title ¡Notificación!.
        MsgBox(CStr2(msg, ""), MsgBoxStyle.Information, "¡Notificación!")
    End Sub
    Public Shared Function MBOkCancel(ByVal msg As String) As MsgBoxResult
        Return MsgBox(CStr2(msg, ""), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "¡Notificación!")
    End Function
    Public Shared Function MBAbortRetryIgnore(ByVal msg As String) As MsgBoxResult
        Return MsgBox(CStr2(msg, ""), MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "¡Notificación!")
    End Function
    Public Shared Function MBYesNoCancel(ByVal msg As String) As MsgBoxResult
        ' OkCancel (1) ORed with AbortRetryIgnore (2) gives 3, the YesNoCancel button set, which
        ' matches the method's name.
        Return MsgBox(CStr2(msg, ""), MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "¡Notificación!")
    End Function
    Public Shared Function MBYesNo(ByVal msg As String) As MsgBoxResult
        Return MsgBox(CStr2(msg, ""), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "¡Notificación!")
    End Function
    Public Shared Function MBRetryCancel(ByVal msg As String) As MsgBoxResult
        ' OkCancel (1) ORed with YesNo (4) gives 5, the RetryCancel button set.
        Return MsgBox(CStr2(msg, ""), MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "¡Notificación!")
    End Function
    Public Shared Sub MBCritical(ByVal msg As String)
        MsgBox(CStr2(msg, ""), MsgBoxStyle.Critical, "¡Notificación!")
    End Sub
    Public Shared Sub MBExclamation(ByVal msg As String)
        MsgBox(CStr2(msg, ""), MsgBoxStyle.Exclamation, "¡Notificación!")
    End Sub

    ''' <summary>
    ''' Manejador de errores
    ''' modified 8 Jun 2013
    ''' </summary>
    ''' <param name="ex">excepción que quiere ser manejada</param>
    ''' <param name="extraMsg">Mensaje extra adicional que el usuario quiere adjuntar</param>
    ''' <remarks></remarks>

    Public Shared Sub ErrHandler(ByVal ex As Exception, Optional ByVal extraMsg As String = "")
        ' The trace is built from ex itself, so it lists the frames from the throw point up to the
        ' catch; ex must have been thrown, because lastElem below needs at least one frame.
        Dim trace = New System.Diagnostics.StackTrace(ex, True)
        Dim lastElem As Integer = trace.FrameCount - 1
        ' The last frame is the outermost method in the trace, the one whose handler caught ex, so
        ' Class and Method name the catching code rather than the throw site.
        Dim sClase As String = trace.GetFrame(lastElem).GetMethod().ReflectedType.Name
        Dim sMetodo As String = trace.GetFrame(lastElem).GetMethod().Name
        ' GetFileLineNumber returns 0 when no line information is available for that frame.
        Dim lineNum As Integer = trace.GetFrame(lastElem).GetFileLineNumber()
        Dim msg As New System.Text.StringBuilder()
        Dim errMsg As String = ex.Message.Trim()
        Dim msgStyle = MsgBoxStyle.OkOnly

        ' Adds a final period when it is missing, so No existe becomes No existe. and an empty
        ' message becomes a lone period.
        If Utilities.Right2(errMsg, 1) <> "." Then
            errMsg &= "."
            If extraMsg <> "" Then
            End If
        End If

        ' Only an exception type named warning, in any letter case, gets the ADVERTENCIA heading
        ' and the exclamation icon; every other type is shown as ERROR with the critical icon.
        Dim exType As String = ex.GetType().Name.ToLower()
        Select Case exType
            Case "warning"
                msg.Append("ADVERTENCIA:").AppendLine()
                msg.Append(errMsg)
                msgStyle = MsgBoxStyle.Exclamation
            Case Else
                msg.Append("ERROR:").AppendLine()
                msg.Append(errMsg)
                msgStyle = MsgBoxStyle.Critical
        End Select

        ' The debug lines depend on the shared ShowDebugInfo flag, which starts as True.
        If ShowDebugInfo Then
            msg.AppendLine().AppendLine()
            msg.Append("DEBUG INFO:").AppendLine()
            msg.Append("Class = ").Append(sClase).AppendLine()
            msg.Append("Method = " + sMetodo).AppendLine()
            msg.Append("Line = ").Append(Utilities.CInt2(lineNum))
        End If

        ' The low tone plays first, then MsgBox blocks until the user closes the box.
        Utilities.BeepLo()
        MsgBox(msg.ToString(), msgStyle, "¡Notificación!")
    End Sub
#End Region

#Region "CREAR DIRECTORIOS A LA HORA DE LANZAR LA APP"
    Public Shared Property Marca As String = ""

    ''' <summary>
    ''' These values are read once from the assembly information when the class is first used.
    ''' </summary>
    Public Shared ReadOnly AppCompanyName As String = My.Application.Info.CompanyName
    Public Shared ReadOnly AppCopyright As String = My.Application.Info.Copyright
    ''' <summary>
    ''' AppPath ends in a backslash and is not ReadOnly, but the folder paths below are computed
    ''' from it once, at type initialization, so changing AppPath later leaves them pointing at the
    ''' old root.
    ''' </summary>
    Public Shared AppPath As String = My.Application.Info.DirectoryPath & "\"
    Public Shared ReadOnly AppTitle As String = My.Application.Info.Title
    Public Shared ReadOnly AppVersion As String = My.Application.Info.Version.ToString()

    'Se inicia la asignación de los Path para los archivos del XsdValidator_2013
    Public Shared ReadOnly ConfigFile As String = AppPath & "config.xml"
    Public Shared ReadOnly EmisorFile As String = AppPath & "Emisor.xml"
    Public Shared ReadOnly DbPath As String = AppPath & "db\"
    Public Shared SatPath As String = AppPath & "sat\"
    Public Shared TmpPath As String = AppPath & "tmp\"
    Public Shared XsdPath As String = AppPath & "xsd\"
    Public Shared XsltPath As String = AppPath & "xslt\"
    Public Shared XmlPath As String = AppPath & "xml\"
    Public Shared XmlCatalogsPath As String = AppPath & "xmlCatalogs\"
    Public Shared PdfPath As String = AppPath & "pdf\"
    Public Shared UpdatePath As String = AppPath & "update\"
    Public Shared LogsPath As String = AppPath & "Logs\"
    Public Shared CatalogosPath As String = AppPath & "catalogos\"

    'Minutos que deben de pasar antes de que se refresque el cache
    Public Shared Property Minutes2KeepObjectsInCache As Integer = 60
    Public Shared Property NULLDATE As Date = #1/1/1900#

#End Region

#Region "GENERADORES DE MENSAJES"

    ''' <summary>
    ''' Regresa un string utilizado para mensajes de error de los métodos de validación
    ''' </summary>
    ''' <param name="node"></param>
    ''' <param name="attr"></param>
    ''' <param name="msgType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function FormatErrorMsg(ByVal node As String, ByVal attr As String, ByVal msgType As ValidationErrType) As String
        ' Fills {0} with node and {1} with attr; NodeRequired and WrongNumberOfNodes use only
        ' node, so attr is ignored for them.
        Dim msg As String = ""

        Select Case msgType
            Case ValidationErrType.AttributeIsEmpty
                msg = String.Format("El atributo {1} del nodo {0} es vacio.", node, attr)
            Case ValidationErrType.AttributeNeedsToBeTrimmed
                msg = String.Format("El atributo {1} del nodo {0} contiene espacio(s) al inicio o/y al final.", node, attr)
            Case ValidationErrType.AttrRequired
                msg = String.Format("El atributo {1} del nodo {0} es requerido.", node, attr)
            Case ValidationErrType.AttrNotRequired
                msg = String.Format("El atributo {1} del nodo {0} no es requerido.", node, attr)
            Case ValidationErrType.AttrNotPermitted
                msg = String.Format("El atributo {1} del nodo {0} no debe estar presente.", node, attr)
            Case ValidationErrType.AttrNotInCatalog
                msg = String.Format("El atributo {1} del nodo {0} no se ha encontrado en el catálogo.", node, attr)
            Case ValidationErrType.Invalido
                msg = String.Format("El atributo {1} del nodo {0} es inválido.", node, attr)
            Case ValidationErrType.MultipleDefinitions
                msg = String.Format("El elemento {1} del nodo {0} se ha encontrado más de una vez.", node, attr)
            Case ValidationErrType.NodeRequired
                msg = String.Format("El nodo {0} es requerido.", node)
            Case ValidationErrType.NodeNotRequired
                msg = String.Format("El sub-nodo {1} del nodo {0} no es requerido.", node, attr)
            Case ValidationErrType.NodeNotPermitted
                msg = String.Format("El nodo {1} del nodo {0} no debe estar presente.", node, attr)
            Case ValidationErrType.WrongFormat
                msg = String.Format("El atributo {1} del nodo {0} tiene un formato incorrecto.", node, attr)
            Case ValidationErrType.WrongNumberOfDecimals
                msg = String.Format("El atributo {1} del nodo {0} debe tener hasta la cantidad de decimales que soporte la moneda.", node, attr)
            Case ValidationErrType.WrongValue
                msg = String.Format("El atributo {1} del nodo {0} es incorrecto.", node, attr)
            Case ValidationErrType.WrongNumberOfNodes
                msg = String.Format("El número de sub-nodos del nodo {0} es incorrecto.", node)
            ' Reached only for numbers outside the enum, such as an integer cast to
            ' ValidationErrType, and returns an empty string.
            Case Else
                msg = ""
        End Select

        Return msg
    End Function

#End Region

#Region "FUNCIONES DE CONVERSION DE DATOS"

    ''' <summary>
    ''' Returns the characters at the end of a string of a certain length.
    ''' </summary>
    ''' <param name="str"></param>
    ''' <param name="length"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Right2(ByVal str As String, ByVal length As Integer) As String
        ' Delegates to the VB Right function: a length longer than the string returns the whole
        ' string, Nothing gives an empty string, and a negative length throws ArgumentException.
        Return Right(str, length)
    End Function
    ''' <summary>
    ''' convierte cualquier objeto a integer sin generar error
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <param name="retOnErr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CInt2(ByVal obj As Object, Optional ByVal retOnErr As Integer = 0) As Integer
        ' Nothing and DBNull return retOnErr; any other value goes to CType, so a numeric string
        ' such as 12 converts while text such as abc raises InvalidCastException.
        If obj Is Nothing Then Return retOnErr
        If obj Is NULL Then Return retOnErr
        ' CType rounds fractional values to the nearest even integer, so 2.5 becomes 2; DateDiff2
        ' truncates before calling, so it passes whole numbers.
        Return CType(obj, Integer)
    End Function

    ''' <summary>
    ''' Si no puede convertir el objeto a un Decimal, deja el Decimal con este valor
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <param name="returnValue"></param>
    ''' <returns></returns>
    ''' <remarks>este valor no es nullo porque si asi fuera marca excepción de referencia</remarks>
    Public Shared Function CDec2(ByVal obj As Object, Optional ByVal returnValue As [Decimal] = 0.00000000000000D) As [Decimal]
        If obj Is Nothing Then Return returnValue
        ' obj is converted to String only to test for empty text, so an empty string returns
        ' returnValue; other values, such as the Double results of Math.Truncate in DateDiff2, go
        ' on to the Decimal conversion.
        If CType(obj, String) = "" Then Return returnValue
        ' Text that is not a number throws InvalidCastException here.
        Return CType(obj, [Decimal])
    End Function

    ''' <summary>
    ''' Convert a decimal number to a formatted string
    ''' </summary>
    ''' <param name="decValue"></param>
    ''' <param name="decDigits"></param>
    ''' <param name="currencySymbol"></param>
    ''' <param name="useGroupSeparator"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Dec2Str(ByVal decValue As [Decimal], Optional ByVal decDigits As Integer = 2, Optional ByVal currencySymbol As String = "", Optional ByVal useGroupSeparator As Boolean = False) As String
        ' The value is rounded through Round first, so 2.345 with two digits becomes 2.34 (the
        ' midpoint goes to even) before formatting.
        decValue = Round(decValue, decDigits)
        Dim s As String = ",##0."
        If useGroupSeparator Then s = "#," & s
        ' The custom format is currencySymbol as a literal prefix, the integer pattern, a point
        ' and decDigits zeros, for example {0:$,##0.00} for a $ symbol and two digits.
        Return String.Format("{0:" & currencySymbol & s & StrDup(decDigits, "0") & "}", decValue)
    End Function

    ''' <summary>
    ''' Función de redondeo
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="decimals"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' siempre usar esta función para redondear
    '''  .NET math.round(1583.125, 2) = 1,583.12
    '''  .NET msdn math.round(0.555, 2, MidpointRounding.AwayFromZero) = 0.56 
    ''' </remarks>
    Public Shared Function Round(ByVal value As [Decimal], ByVal decimals As Integer) As [Decimal]
        ' Decimal Math.Round without a MidpointRounding argument rounds halves to the even digit:
        ' 2.345 gives 2.34 and 2.355 gives 2.36; decimals must be 0 to 28.
        Return System.Math.Round(value, decimals)
    End Function
#End Region

#Region "Codigo ELBEVEL Agregado"
    ''' <summary>
    ''' Creates only the tmp, Logs and catalogos folders under AppPath. CreateDirectory does nothing
    ''' for a folder that already exists, and any failure is caught and ignored, so callers get no
    ''' signal. Logs is the folder that RegistrarLogErrorXML appends to.
    ''' </summary>
    Public Shared Sub CreatePaths()
        Try
            Directory.CreateDirectory(Utilities.TmpPath)
            Directory.CreateDirectory(Utilities.LogsPath)
            Directory.CreateDirectory(Utilities.CatalogosPath)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sirve para formatear el texto que se guarda en CSV una vez que se hayan quitado las posibles comillas adicionales
    ''' Evitando así insertar dobles comillas.
    ''' </summary>
    ''' <param name="valor">El valor que se va a formatear</param>
    ''' <returns>El String formateado y listo para escribirlo en la primer línea del CSV</returns>
    ''' <remarks>Fecha de Modificación 04 Febrero 2015</remarks>
    Public Shared Function GenerarCampoCSV(valor As String) As String
        Dim resp As String

        ' Nothing skips the Replace and is formatted as an empty quoted field.
        If valor IsNot Nothing Then
            ' quitamos todas las comillas dobles 
            valor = valor.Replace("""", "")
        End If

        ' Wraps the quote-free text in quotes, so a value with an inch mark such as 5" tubo
        ' becomes "5 tubo" and any commas stay within one CSV field.
        resp = String.Format("""{0}""", valor)
        Return resp
    End Function

    'Funciones de criptografía

    ''' <summary>
    ''' Regresa un Hash SHA de 64 caracteres
    ''' </summary>
    ''' <param name="palabra">La clave que se va a convertir</param>
    ''' <returns>La clave en formato SHA256</returns>
    ''' <remarks>Fecha de creación 19 Julio 2015</remarks>
    Public Shared Function EncryptSha256(palabra As String) As String
        Dim hash2 As String = ""
        ' Despite the name, this computes a one-way SHA-256 digest, not an encryption; the input
        ' is hashed as UTF-8 bytes, and Nothing makes GetBytes throw ArgumentNullException.
        Dim miHash As SHA256 = System.Security.Cryptography.SHA256.Create()

        ' Convertir la cadena de entrada en un array de bytes y el resultado en un array
        Dim hashValue As Byte() = miHash.ComputeHash(System.Text.Encoding.UTF8.GetBytes(palabra))

        ' Each of the 32 digest bytes becomes two uppercase hex digits, for 64 characters in all;
        ' byte 10, for example, becomes 0A.
        For x As Integer = 0 To hashValue.Length - 1
            hash2 = String.Format("{0}{1:X2}", hash2, hashValue(x))
        Next

        Return hash2
    End Function
#End Region

#Region "FUNCIONES DEL COMPONENTE LOG"

    ''' <summary>
    ''' Builds one Bitacora entry from the operation, the user and the error text, passes two empty
    ''' strings as its remaining constructor arguments, sets the three free parameters and hands the
    ''' entry to LogHandler.AppLogHandler.
    ''' </summary>
    Public Shared Sub RegistrarLog(operacion As String, usuario As String, mensajeError As String, p1 As String, p2 As String, p3 As String)
        Dim log As New ELBEVEL.Log.Bitacora.LogHandler
        Dim bitacora As New ELBEVEL.Log.Bitacora.Bitacora(operacion, usuario, mensajeError, "", "")
        bitacora.Parametro1 = p1
        bitacora.Parametro2 = p2
        bitacora.Parametro3 = p3
        log.AppLogHandler(bitacora)
    End Sub

    ''' <summary>
    ''' Overload that passes an empty third parameter.
    ''' </summary>
    Public Shared Sub RegistrarLog(operacion As String, usuario As String, mensajeError As String, p1 As String, p2 As String)
        RegistrarLog(operacion, usuario, mensajeError, p1, p2, "")
    End Sub

    ''' <summary>
    ''' Método para levantar de forma correcta el error
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <param name="clase"></param>
    ''' <param name="metodo"></param>
    ''' <remarks></remarks>
    Public Shared Sub RegistrarLogError(ex As Exception, clase As String, metodo As String, usuario As String, cuenta As String)
        Dim trace = New System.Diagnostics.StackTrace(ex, True)

        ' The line number comes from the outermost frame of ex's trace, or is 0 when ex carries no
        ' frames, as with an exception that was created but never thrown.
        Dim log As New ELBEVEL.Log.Bitacora.LogError(ex, clase, metodo, If(trace.FrameCount > 0, trace.GetFrame(trace.FrameCount - 1).GetFileLineNumber(), 0))
        Dim logHandler As ELBEVEL.Log.Bitacora.LogHandler
        With log
            ' The recorded version is the fixed number 3.3 converted to text.
            .VersionAplicativo = CStr(3.3)
            .Usuario = usuario
            .Cuenta = cuenta
        End With
        logHandler = New ELBEVEL.Log.Bitacora.LogHandler
        ' LogHandler.ErrHandler receives the filled LogError; it is not Utilities.ErrHandler,
        ' which only shows a dialog.
        logHandler.ErrHandler(log)
    End Sub

    Public Shared Sub RegistrarLogErrorXML(ByVal excepcion As Exception, ByVal nombreArchivo As String)
        ' The whole body sits inside a catch-all, so a failure to build or write the entry is
        ' discarded and never reaches the caller.
        Try
            Dim trace = New System.Diagnostics.StackTrace(excepcion, True)
            Dim lastElem As Integer = trace.FrameCount - 1

            Dim sInnerException As String = ""
            Dim sInnerExceptionMsg As String = ""

            ' Inner exception details are recorded only when present; otherwise both attributes
            ' are written empty.
            If Not excepcion.InnerException Is Nothing Then
                sInnerException = excepcion.InnerException.ToString()
                sInnerExceptionMsg = excepcion.InnerException.Message
            End If

            Dim sb As New StringBuilder
            With sb
                ' Writes one self-closing Error element per call; each value passes through
                ' HtmlEncode, so quotes, ampersands and angle brackets cannot break the attribute
                ' syntax.
                .Append("<Error")

                .AppendFormat(" nombreArchivo=""{0}""", HttpUtility.HtmlEncode(nombreArchivo))
                .AppendFormat(" fecha=""{0}""", HttpUtility.HtmlEncode(DateTime.Now()))
                ' clase and metodo are fixed literals, not read from the trace, so every entry
                ' names the same class and method wherever ex came from.
                .AppendFormat(" clase=""{0}""", HttpUtility.HtmlEncode("frmMain.vb"))
                .AppendFormat(" metodo=""{0}""", HttpUtility.HtmlEncode("analizarFactura"))
                ' Line number of the outermost frame, as in ErrHandler.
                .AppendFormat(" linea=""{0}""", HttpUtility.HtmlEncode(trace.GetFrame(lastElem).GetFileLineNumber()))
                .AppendFormat(" mensajeError=""{0}""", HttpUtility.HtmlEncode(excepcion.Message))
                .AppendFormat(" innerException=""{0}""", HttpUtility.HtmlEncode(sInnerException))
                .AppendFormat(" innerExceptionMessage=""{0}""", HttpUtility.HtmlEncode(sInnerExceptionMsg))
                .AppendFormat(" targetSite=""{0}""", HttpUtility.HtmlEncode(excepcion.TargetSite.Name))
                .AppendFormat(" stackTrace=""{0}""", HttpUtility.HtmlEncode(excepcion.StackTrace))
                .AppendFormat(" source=""{0}""", HttpUtility.HtmlEncode(excepcion.Source))

                ' mensajeAdicional repeats the exception message, and the trailing CR LF puts each
                ' entry on its own line.
                .AppendFormat(" mensajeAdicional=""{0}"" />{1}{2}", HttpUtility.HtmlEncode(excepcion.Message), vbCr, vbLf)
            End With

            ' Appends to Log_errorXML.xml in the Logs folder under AppPath's value at call time,
            ' creating the file when it is missing but not the folder, which CreatePaths provides;
            ' the file grows as a series of Error elements with no single root element.
            System.IO.File.AppendAllText(String.Format("{0}\Logs\Log_errorXML.xml", AppPath), sb.ToString(), System.Text.Encoding.UTF8)
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
