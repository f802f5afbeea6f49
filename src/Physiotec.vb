' Form whose constructor builds, in connectionString, the text of a curl command that POSTs JSON
' login fields to an authentication endpoint; the text is only assembled and stored here.
Imports System.windows.forms

Public Class Physiotec
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard
    Dim connectionString As String = ""
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        connectionString = ""

        connectionString &= "curl -X POST \"
        connectionString &= "https://v4.api.physiotec.ca/api/v4/Authentication/Login \"
        connectionString &= "-H 'Content-Type: application/json' \"
        connectionString &= " -d '{"
        ' The doubled quotes in these literals become single double-quote characters, so the
        ' pieces join into a JSON object wrapped in shell single quotes.
        connectionString &= """username"": ""user@mail.example"","
        connectionString &= """password"": ""<password>"","
        connectionString &= """context"": ""v3"","
        connectionString &= """region"" : ""Americas"""
        connectionString &= "}'"
    End Sub
    Private Sub launcchBrowse()

    End Sub 'launchBrowswe

End Class
