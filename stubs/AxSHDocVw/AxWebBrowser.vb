' Stands in for AxSHDocVw.AxWebBrowser, the Internet Explorer browser control. It shows the page
' it is sent to as plain text: an http(s) address is fetched with WebClient, anything else is read
' as a file from disk (an XML file naming a stylesheet is shown through it). A page that cannot be had shows the error instead, as a browser would.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Xml.XPath
Imports System.Xml.Xsl

Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits TextBox
        Implements ISupportInitialize

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Both
            WordWrap = False
        End Sub

        ''' <summary>The saved state of the ActiveX control; the designer sets it, nothing reads it.</summary>
        Public Property OcxState As AxHost.State

        Public Sub Navigate(ByVal url As String)
            Try
                If url.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse url.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                    Using client As New WebClient
                        client.Proxy = Nothing
                        client.Encoding = System.Text.Encoding.UTF8
                        Text = client.DownloadString(url)
                    End Using
                Else
                    If url.StartsWith("file://", StringComparison.OrdinalIgnoreCase) Then
                        url = New Uri(url).LocalPath
                    End If
                    url = url.Replace("\"c, Path.DirectorySeparatorChar)
                    Text = File.ReadAllText(url)
                    ' An XML page naming a stylesheet is shown through it, as the browser does.
                    Dim sheet As Match = Regex.Match(Text, "<\?xml-stylesheet[^>]*href=""([^""]+)""")
                    If sheet.Success Then
                        Dim xslt As New XslCompiledTransform()
                        xslt.Load(Path.Combine(Path.GetDirectoryName(url), sheet.Groups(1).Value))
                        Dim page As New StringWriter()
                        xslt.Transform(New XPathDocument(url), Nothing, page)
                        Text = page.ToString()
                    End If
                End If
            Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Text = "The page cannot be displayed: " & url & vbCrLf & ex.Message
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
