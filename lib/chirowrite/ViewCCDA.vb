Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Xsl
Imports melralin.solutions.globals.swglobals

Namespace Melralin.Solutions.chirowrite.officeactivities

    ''' <summary>
    ''' Shows a received CCD/CCDA document (the file name in folder path): the document is run through
    ''' templates/CDA.xsl and the resulting page is shown as text in a read-only box.
    ''' </summary>
    Public Class ViewCCDA
        Inherits Form

        Private txtDocument As New TextBox

        Public Sub New(ByVal path As String, ByVal name As String)
            Text = "CCDA - " & name
            ClientSize = New Size(700, 560)
            txtDocument.Name = "txtDocument"
            txtDocument.Multiline = True
            txtDocument.ReadOnly = True
            txtDocument.ScrollBars = ScrollBars.Both
            txtDocument.Dock = DockStyle.Fill
            Controls.Add(txtDocument)

            Dim xslt As New XslCompiledTransform
            xslt.Load(System.IO.Path.Combine(gApplicationExeDirectory, "templates", "CDA.xsl"))
            Dim doc As New XmlDocument
            doc.XmlResolver = Nothing
            doc.Load(System.IO.Path.Combine(path, name))
            Dim html As New StringWriter
            xslt.Transform(doc, Nothing, html)
            ' The page as text: one line per heading, paragraph, list item or table row.
            Dim page As String = Regex.Replace(Regex.Replace(html.ToString, "\s+", " "), "<head>.*</head>", "", RegexOptions.IgnoreCase)
            page = Regex.Replace(page, "</t[dh]>", vbTab, RegexOptions.IgnoreCase)
            page = Regex.Replace(page, "</(h1|h2|p|tr|li|ul)>|<br\s*/?>", vbCrLf, RegexOptions.IgnoreCase)
            page = Regex.Replace(Regex.Replace(page, "<[^>]*>", ""), " *\r\n[ \r\n]*", vbCrLf)
            txtDocument.Text = WebUtility.HtmlDecode(page.Trim)
        End Sub

    End Class

End Namespace
