<?xml version="1.0" encoding="UTF-8"?>
<!-- Cadena original del timbre fiscal digital 1.1: ||Version|UUID|FechaTimbrado|RfcProvCertif|[Leyenda|]SelloCFD|NoCertificadoSAT|| -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform" xmlns:tfd="http://www.sat.gob.mx/TimbreFiscalDigital">
  <xsl:output method="text" version="1.0" encoding="UTF-8" indent="no"/>
  <xsl:template match="/">||<xsl:apply-templates select="/tfd:TimbreFiscalDigital"/>||</xsl:template>
  <xsl:template match="tfd:TimbreFiscalDigital">
    <xsl:value-of select="normalize-space(@Version)"/>
    <xsl:text>|</xsl:text><xsl:value-of select="normalize-space(@UUID)"/>
    <xsl:text>|</xsl:text><xsl:value-of select="normalize-space(@FechaTimbrado)"/>
    <xsl:text>|</xsl:text><xsl:value-of select="normalize-space(@RfcProvCertif)"/>
    <xsl:if test="@Leyenda"><xsl:text>|</xsl:text><xsl:value-of select="normalize-space(@Leyenda)"/></xsl:if>
    <xsl:text>|</xsl:text><xsl:value-of select="normalize-space(@SelloCFD)"/>
    <xsl:text>|</xsl:text><xsl:value-of select="normalize-space(@NoCertificadoSAT)"/>
  </xsl:template>
</xsl:stylesheet>
