''' <summary>Writes test invoices (CFDI 3.3) into a folder.</summary>
Public Module Facturas
    ''' <summary>
    ''' EMISOR is the issuer RFC that Escribir writes by default. The analysis tests expect it back
    ''' as the RFC found in the folder and as the account user.
    ''' </summary>
    Public Const EMISOR As String = "AAA010101AAA"

    ''' <summary>
    ''' Concepto always writes quantity 1 with unit value and amount 100.00, and only the product
    ''' number, description and inner taxes vary. The arguments go into the XML as they are, so they
    ''' must not contain quotes or angle brackets.
    ''' </summary>
    Public Function Concepto(noIdentificacion As String, descripcion As String, Optional impuestos As String = "") As String
        Return String.Format("<cfdi:Concepto ClaveProdServ=""01010101"" NoIdentificacion=""{0}"" Cantidad=""1"" ClaveUnidad=""H87"" Unidad=""Pieza"" Descripcion=""{1}"" ValorUnitario=""100.00"" Importe=""100.00"">{2}</cfdi:Concepto>", noIdentificacion, descripcion, impuestos)
    End Function

    ''' <summary>
    ''' IVA holds one federal transfer of 16 and one federal retention of 10 on a base of 100.
    ''' Together with LOCALES, these are the three rows the taxes catalogue test expects.
    ''' </summary>
    Public Const IVA As String = "<cfdi:Impuestos><cfdi:Traslados><cfdi:Traslado Base=""100"" Impuesto=""002"" TipoFactor=""Tasa"" TasaOCuota=""0.160000"" Importe=""16""/></cfdi:Traslados><cfdi:Retenciones><cfdi:Retencion Base=""100"" Impuesto=""001"" TipoFactor=""Tasa"" TasaOCuota=""0.100000"" Importe=""10""/></cfdi:Retenciones></cfdi:Impuestos>"
    ''' <summary>
    ''' Escribir uses TIMBRE as the default complement, so every invoice counts as stamped unless
    ''' complemento replaces it, as the empty string does for d_sintimbre.xml.
    ''' </summary>
    Public Const TIMBRE As String = "<tfd:TimbreFiscalDigital Version=""1.1"" UUID=""6F9E2E4A-1B2C-4D5E-8F90-123456789ABC"" FechaTimbrado=""2020-01-15T10:05:00"" RfcProvCertif=""SAT970701NN3"" SelloCFD=""abc"" NoCertificadoSAT=""00001000000400000000"" SelloSAT=""def""/>"
    ''' <summary>
    ''' LOCALES adds one local transfer at rate 3.00, which the taxes catalogue shows as its
    ''' "Traslado local" row.
    ''' </summary>
    Public Const LOCALES As String = "<implocal:ImpuestosLocales version=""1.0"" TotaldeRetenciones=""0"" TotaldeTraslados=""3""><implocal:TrasladosLocales ImpLocTrasladado=""ISH"" TasadeTraslado=""3.00"" Importe=""3.00""/></implocal:ImpuestosLocales>"

    ''' <summary>
    ''' The CURP and employee number passed here open the employees catalogue row; the other payroll
    ''' attributes are fixed.
    ''' </summary>
    Public Function Nomina(curp As String, numEmpleado As String) As String
        Return String.Format("<nomina12:Nomina Version=""1.2"" TipoNomina=""O"" FechaPago=""2020-01-15"" FechaInicialPago=""2020-01-01"" FechaFinalPago=""2020-01-15"" NumDiasPagados=""15""><nomina12:Receptor Curp=""{0}"" NumSeguridadSocial=""12345678901"" TipoContrato=""01"" TipoRegimen=""02"" NumEmpleado=""{1}"" PeriodicidadPago=""04"" ClaveEntFed=""JAL"" SalarioDiarioIntegrado=""300.50""/></nomina12:Nomina>", curp, numEmpleado)
    End Function

    ''' <summary>
    ''' The header always says SubTotal 100 and Total 116, whatever conceptos holds. The receiver
    ''' name is "Cliente " plus the RFC, so "CCC020202CCC" becomes "Cliente CCC020202CCC", the value
    ''' the clients catalogue test expects.
    ''' </summary>
    Public Sub Escribir(carpeta As String, archivo As String, Optional emisor As String = EMISOR, Optional receptor As String = "BBB010101BBB", Optional fecha As String = "2020-01-15T10:00:00",
                        Optional conceptos As String = Nothing, Optional complemento As String = TIMBRE, Optional version As String = "3.3")
        Dim xml = String.Format("<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<cfdi:Comprobante xmlns:cfdi=""http://www.sat.gob.mx/cfd/3"" xmlns:tfd=""http://www.sat.gob.mx/TimbreFiscalDigital"" xmlns:implocal=""http://www.sat.gob.mx/implocal"" xmlns:nomina12=""http://www.sat.gob.mx/nomina12"" Version=""{0}"" Fecha=""{1}"" SubTotal=""100"" Total=""116"">" &
            "<cfdi:Emisor Rfc=""{2}"" Nombre=""Emisor de prueba"" RegimenFiscal=""601""/><cfdi:Receptor Rfc=""{3}"" Nombre=""Cliente {3}"" UsoCFDI=""G03""/>" &
            "<cfdi:Conceptos>{4}</cfdi:Conceptos><cfdi:Complemento>{5}</cfdi:Complemento></cfdi:Comprobante>",
            version, fecha, emisor, receptor, If(conceptos, Concepto("P1", "Producto uno", IVA)), complemento)
        ' WriteAllText replaces any file of the same name, and carpeta must already exist.
        File.WriteAllText(Path.Combine(carpeta, archivo), xml)
    End Sub

    ''' <summary>
    ''' Good invoices from two receivers, a payroll one, one with local taxes, two products sharing a
    ''' number, one not XML, one CFDI 3.2, one unstamped, one from another issuer, one with an invalid
    ''' issuer RFC and one whose date can't be read.
    ''' </summary>
    Public Function CarpetaCompleta() As String
        ' The summary test expects these ten files to split as follows: the four a-files analysed,
        ' b not compatible, c wrong version, d unstamped, e and f wrong RFC, g not analysed.
        Dim carpeta = CarpetaTemporal()
        Escribir(carpeta, "a1.xml")
        ' a2 reuses number P1 with another description, which produces the "P1: 2" duplicate. Its
        ' later date also makes CCC the first client row.
        Escribir(carpeta, "a2.xml", receptor:="CCC020202CCC", fecha:="2020-03-01T09:00:00", conceptos:=Concepto("P1", "Otro producto") & Concepto("P2", "Producto dos"))
        Escribir(carpeta, "a3.xml", complemento:=TIMBRE & Nomina("XEXX010101HNEXXXA4", "E1"))
        Escribir(carpeta, "a4.xml", complemento:=TIMBRE & LOCALES)
        ' b_noxml bypasses Escribir so that its content is not XML at all.
        File.WriteAllText(Path.Combine(carpeta, "b_noxml.xml"), "esto no es XML")
        Escribir(carpeta, "c_v32.xml", version:="3.2")
        Escribir(carpeta, "d_sintimbre.xml", complemento:="")
        Escribir(carpeta, "e_otro.xml", emisor:="DDD030303DDD")
        Escribir(carpeta, "f_rfcmal.xml", emisor:="MAL")
        Escribir(carpeta, "g_error.xml", fecha:="no es fecha")
        Return carpeta
    End Function
End Module
