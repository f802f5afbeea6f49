' Loads the result-level comments for one lab result into the comment box as the form is built,
' joining several rows with line breaks.
Imports melralin.solutions.swdbhelper
Imports melralin.solutions.globals.swglobals
Imports System.Data.SqlClient

Public Class PatientLabResultsNote
    Dim _LabResultId As Integer
    ''' <summary>
    ''' The id must be stored before DisplaySelected runs, and InitializeComponent must create
    ''' txtComment before it is filled.
    ''' </summary>
    Public Sub New(ByVal LabResultId As Integer)

        ' This call is required by the Windows Form Designer.
        _LabResultId = LabResultId
        InitializeComponent()

        ' Add any initialization.
        DisplaySelected()
    End Sub
    Private Sub DisplaySelected()
        Dim drLabResult As Data.SqlClient.SqlDataReader
        Dim sSQL As String
        ' The null observation id keeps only notes on the whole result, not on single
        ' observations.
        sSQL = "select comment from patient_lab_results_note WHERE lab_result_observ_id is null and lab_result_id = " & _LabResultId.ToString
        drLabResult = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        While drLabResult.Read
            ' With an empty box, the first row goes in without a leading line break.
            If txtComment.Text = "" Then
                txtComment.Text = sNullToEmpty(drLabResult.Item("comment"))
            Else
                txtComment.Text = txtComment.Text & vbNewLine & sNullToEmpty(drLabResult.Item("comment"))
            End If
        End While
        drLabResult.Close()
    End Sub
End Class
