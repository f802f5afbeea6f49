<?xml version="1.0" encoding="UTF-8"?>
<!-- CDA/CCD/CCDA document as HTML: the title, the patient, then each section's title and narrative text. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform" xmlns:n1="urn:hl7-org:v3" exclude-result-prefixes="n1">
  <xsl:output method="html" encoding="UTF-8"/>
  <xsl:template match="/">
    <html>
      <head><title><xsl:value-of select="n1:ClinicalDocument/n1:title"/></title></head>
      <body>
        <h1><xsl:value-of select="n1:ClinicalDocument/n1:title"/></h1>
        <xsl:for-each select="n1:ClinicalDocument/n1:recordTarget/n1:patientRole/n1:patient/n1:name">
          <p>Patient: <xsl:value-of select="n1:given"/><xsl:text> </xsl:text><xsl:value-of select="n1:family"/></p>
        </xsl:for-each>
        <xsl:for-each select="//n1:section">
          <h2><xsl:value-of select="n1:title"/></h2>
          <xsl:apply-templates select="n1:text/node()"/>
        </xsl:for-each>
      </body>
    </html>
  </xsl:template>
  <!-- Narrative block: list, item, paragraph and content as their HTML counterparts; table parts keep their names. -->
  <xsl:template match="n1:*">
    <xsl:variable name="tag">
      <xsl:choose>
        <xsl:when test="local-name() = 'list'">ul</xsl:when>
        <xsl:when test="local-name() = 'item'">li</xsl:when>
        <xsl:when test="local-name() = 'paragraph'">p</xsl:when>
        <xsl:when test="local-name() = 'content'">span</xsl:when>
        <xsl:otherwise><xsl:value-of select="local-name()"/></xsl:otherwise>
      </xsl:choose>
    </xsl:variable>
    <xsl:element name="{$tag}"><xsl:apply-templates/></xsl:element>
  </xsl:template>
</xsl:stylesheet>
