' Stands in for two outside services, on one HTTP listener at http://127.0.0.1:<port>/ (any path):
'  - the Rcopia e-prescribing engine (DrFirst): a POST carries an RCExtRequest (body "xml=<xml>",
'    raw or URL-encoded) and is answered by RcopiaEngine; a GET with rcopia_patient_external_id
'    is the sign-on page, a plain text page naming the user and the patient.
'  - MedlinePlus Connect: a GET with mainSearchCriteria.v.cs / mainSearchCriteria.v.c is answered
'    with a plain text page built from the code system and the code asked for.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Namespace ServicesStandIn

    Public Class Program
        Public Shared Sub Main(ByVal args As String())
            Dim port As Integer = 14331
            For i As Integer = 0 To args.Length - 2
                If args(i) = "--port" Then port = CInt(args(i + 1))
            Next
            ServiceHost.Start(port)
            Console.WriteLine("Listening on http://127.0.0.1:" & port & "/")
            Thread.Sleep(Timeout.Infinite)
        End Sub
    End Class

    Public Class ServiceHost
        Private ReadOnly myListener As New HttpListener
        Private ReadOnly myEngine As New RcopiaEngine

        Public Shared Function Start(ByVal port As Integer) As ServiceHost
            Dim host As New ServiceHost
            host.myListener.Prefixes.Add("http://127.0.0.1:" & port & "/")
            host.myListener.Start()
            Dim t As New Thread(AddressOf host.Listen)
            t.IsBackground = True
            t.Start()
            Return host
        End Function

        Public Sub [Stop]()
            myListener.Close()
        End Sub

        Private Sub Listen()
            While myListener.IsListening
                Dim context As HttpListenerContext
                Try
                    context = myListener.GetContext()
                Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
                    Return
                End Try
                ThreadPool.QueueUserWorkItem(Sub() Answer(context))
            End While
        End Sub

        Private Sub Answer(ByVal context As HttpListenerContext)
            Dim status As Integer = 200
            Dim contentType As String = "text/plain; charset=utf-8"
            Dim body As String
            Try
                Dim request As HttpListenerRequest = context.Request
                If request.HttpMethod = "POST" Then
                    Dim posted As String
                    Using reader As New StreamReader(request.InputStream, Encoding.UTF8)
                        posted = reader.ReadToEnd()
                    End Using
                    contentType = "text/xml; charset=utf-8"
                    body = myEngine.Answer(RequestXml(posted))
                ElseIf request.QueryString("mainSearchCriteria.v.c") IsNot Nothing Then
                    body = MedlinePage(request.QueryString)
                ElseIf request.QueryString("rcopia_patient_external_id") IsNot Nothing Then
                    body = myEngine.SignOnPage(request.QueryString)
                Else
                    status = 404
                    body = "Not found: " & request.RawUrl
                End If
            Catch ex As Exception
                status = 500
                body = ex.Message
            End Try
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
            context.Response.StatusCode = status
            context.Response.ContentType = contentType
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        End Sub

        ''' <summary>
        ''' The XML of a posted form body "xml=...". Some calls URL-encode it and some send it raw (where
        ''' "&amp;" and "+" are part of the XML), so it is decoded only when it is encoded.
        ''' </summary>
        Private Shared Function RequestXml(ByVal posted As String) As String
            If posted.StartsWith("xml=") Then posted = posted.Substring(4)
            If posted.StartsWith("%3C", StringComparison.OrdinalIgnoreCase) Then posted = WebUtility.UrlDecode(posted)
            Return posted
        End Function

        Private Shared Function MedlinePage(ByVal query As Specialized.NameValueCollection) As String
            Dim oid As String = query("mainSearchCriteria.v.cs")
            Dim systemName As String
            Select Case oid
                Case "2.16.840.1.113883.6.103" : systemName = "ICD-9-CM"
                Case "2.16.840.1.113883.6.90" : systemName = "ICD-10-CM"
                Case "2.16.840.1.113883.6.69" : systemName = "NDC"
                Case "2.16.840.1.113883.6.88" : systemName = "RxNorm"
                Case "2.16.840.1.113883.6.1" : systemName = "LOINC"
                Case "2.16.840.1.113883.6.96" : systemName = "SNOMED CT"
                Case Else : systemName = "unknown code system"
            End Select
            Dim page As New StringBuilder
            page.AppendLine("MedlinePlus Connect")
            page.AppendLine("Code system: " & systemName & " (" & oid & ")")
            page.AppendLine("Code: " & query("mainSearchCriteria.v.c"))
            If query("mainSearchCriteria.v.dn") IsNot Nothing Then page.AppendLine("Name: " & query("mainSearchCriteria.v.dn"))
            Return page.ToString()
        End Function

    End Class

End Namespace
