' Shows the specimen details of one lab result: the constructor stores the id, builds the
' controls, then fills five text boxes from the matching specimen row.
Imports System.Data.SqlClient
Imports System.Data
Imports Melralin.Solutions.globals.swglobals
Imports Melralin.Solutions.swdbhelper.dbHelper
Imports Melralin.Solutions.swClinicalDecisions.patient_
Public Class PatientLabResultsSpecimen
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard
    Private _LabResultId As Integer
    Public Sub New(ByVal LabResultId As Integer)
        MyBase.New()
        _LabResultId = LabResultId
        InitializeComponent()
        ' Must run after InitializeComponent, since it writes into the text boxes that call
        ' creates.
        DisplaySelected()
    End Sub
    Private Sub DisplaySelected()
        Dim strSQL As String
        Dim SqlDr As SqlDataReader

        strSQL = "select spec_text, spec_start_dt, spec_end_dt, reject_text, cond_text from patient_lab_results_specimen WHERE lab_result_id = " + _LabResultId.ToString()
        SqlDr = ExecuteReader(gDBConnection1, System.Data.CommandType.Text, strSQL)
        ' If several rows match, each overwrites the boxes, so the last row read is shown; with
        ' none, the boxes keep their built values.
        While SqlDr.Read
            txtSpecimenType.Text = sNullToEmpty(SqlDr("spec_text"))
            txtCollectionStart.Text = sNullToEmpty(SqlDr("spec_start_dt"))
            txtCollectionEnd.Text = sNullToEmpty(SqlDr("spec_end_dt"))
            txtRejectReason.Text = sNullToEmpty(SqlDr("reject_text"))
            txtCondition.Text = sNullToEmpty(SqlDr("cond_text"))
        End While
        SqlDr.Close()

    End Sub
End Class
