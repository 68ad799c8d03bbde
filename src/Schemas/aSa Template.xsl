<?xml version="1.0" encoding="utf-8"?>
<!-- Turns an RDX schema (XSD) into one HTML page that documents its elements and attributes. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform" xmlns:xs="http://www.w3.org/2001/XMLSchema" exclude-result-prefixes="xs">
  <xsl:output method="html" indent="yes"/>
  <xsl:param name="RDXVer"/>
  <xsl:param name="CurrTime"/>
  <xsl:template match="/">
    <html>
      <head><title>RDX Version <xsl:value-of select="format-number($RDXVer, '0.0')"/></title></head>
      <body>
        <h1>RDX Version <xsl:value-of select="format-number($RDXVer, '0.0')"/></h1>
        <p>Made <xsl:value-of select="$CurrTime"/></p>
        <table border="1">
          <tr><th>Name</th><th>Type</th><th>Documentation</th></tr>
          <xsl:for-each select="//xs:element | //xs:attribute">
            <tr>
              <td><xsl:if test="self::xs:attribute">@</xsl:if><xsl:value-of select="@name"/></td>
              <td><xsl:value-of select="@type"/></td>
              <td><xsl:value-of select="xs:annotation/xs:documentation"/></td>
            </tr>
          </xsl:for-each>
        </table>
      </body>
    </html>
  </xsl:template>
</xsl:stylesheet>
