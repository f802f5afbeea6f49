' Shows a dialog listing the providers linked through cases to one patient and, on Select, stores
' the chosen provider's id and names in public fields and closes. The constructor fills the combo
' box, and callers read those fields after the form closes.
Imports Melralin.Solutions.swdbhelper.dbHelper
Imports melralin.solutions.globals.swglobals
Public Class SelectProvider
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard
    Private patient_id As Integer
    ''' <summary>
    ''' These three lists run parallel to cmbProviders.Items, so index i in each describes the same
    ''' row.
    ''' </summary>
    Private provider_id As New ArrayList
    Private provider_first_name As New ArrayList
    Private provider_last_name As New ArrayList
    ''' <summary>
    ''' Set only by btnSelect_Click, so it keeps its default of 0 if the form closes without a
    ''' selection.
    ''' </summary>
    Public selectedProviderId As Integer
    Public selectedProviderFirstName As String
    Public selectedProviderLastName As String



    Public Sub New(ByVal patientId As Integer, ByRef providerId As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        patient_id = patientId
        providerId = selectedProviderId
        PopulateCmb()
        ' Index 0 exists only when at least one row was returned.
        If cmbProviders.Items.Count > 0 Then cmbProviders.SelectedIndex = 0

    End Sub

    Private Sub PopulateCmb()

        ' DISTINCT collapses the repeated rows that a provider with several cases for this patient
        ' would otherwise produce.
        Dim sql As String = "SELECT DISTINCT p.provider_id, p.first_name, p.last_name FROM providers p, cases c WHERE patient_id =  " & patient_id.ToString & " AND p.provider_id = c.provider_id "
        Dim dr As SqlClient.SqlDataReader = ExecuteReader(gDBConnection1, CommandType.Text, sql)
        Do While dr.Read

            provider_id.Add(intNullToEmpty(dr("provider_id")))
            provider_first_name.Add(sNullToEmpty(dr("first_name")))
            provider_last_name.Add(sNullToEmpty(dr("last_name")))
            ' Displays last name first, so last "B" and first "A" shows as "B, A".
            cmbProviders.Items.Add(sNullToEmpty(dr("last_name")) & ", " & sNullToEmpty(dr("first_name")))

        Loop
        dr.Close()

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Without a selection, the fields keep their earlier values and the form stays open.
        If cmbProviders.SelectedIndex < 0 Then Exit Sub
        selectedProviderId = provider_id(cmbProviders.SelectedIndex)
        selectedProviderFirstName = provider_first_name(cmbProviders.SelectedIndex)
        selectedProviderLastName = provider_last_name(cmbProviders.SelectedIndex)
        Me.Close()
    End Sub

    Private Sub SelectProvider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
