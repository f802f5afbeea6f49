' Lists the current patient's orthotic records in a grid and opens editing or report windows for
' the selected record. LoadComplete fills the grid through Populate once the form has loaded, then
' clears bLoading. The New and Edit buttons open a PatientOrthoticsEdit window and attach Populate
' to its Populate event, so the grid reloads whenever that window raises the event. The two print
' buttons open a ReportViewer for the selected record inside the tab, and they differ only in the
' final constructor argument.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports melralin.solutions.globals
Imports melralin.solutions.swdbhelper.dbHelper
Imports SchedulerShared
Imports SchedulerShared.ReportViewer

Public Class PatientOrthotics
    Inherits melralin.solutions.swfrmStandard.swfrmStandard

    ''' <summary>
    ''' Stays True until LoadComplete has run the first Populate.
    ''' </summary>
    Private bLoading As Boolean = True
    Dim WindowText As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Does the initial fill, then marks loading as finished.
    ''' </summary>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        Populate()

        bLoading = False
    End Function

    Sub Populate()
        'remove all but the header row
        fgOrthotics.Rows.RemoveRange(1, fgOrthotics.Rows.Count - 1)

        ' Limits rows to the globally selected patient, and the ORDER BY below puts the newest
        ' exam first in the grid.
        Dim sSQL As String = "SELECT orthotic_id, description, exam_dt, dispensing_dt " & _
            " from patient_orthotics " & _
            " where patient_id = " & gnCurrentPatientId.ToString & ""

        sSQL += " order by exam_dt DESC "

        Dim reader As SqlDataReader

        reader = ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        Dim row As Row
        While reader.Read()
            row = fgOrthotics.Rows.Add
            row.Item("OrthoticId") = intNullToEmpty(reader("orthotic_id"))
            row.Item("description") = sNullToEmpty(reader("description"))
            ' Dates are stored in the grid as short-date text, not as date values.
            row.Item("ExamDt") = dtNullToEmpty(reader("exam_dt")).ToShortDateString
            row.Item("DispensingDt") = dtNullToEmpty(reader("dispensing_dt")).ToShortDateString
        End While
        ' Closes the reader once every row has been copied into the grid.
        reader.Close()
    End Sub

    Private Sub pbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNew.Click
        Dim ortho As PatientOrthoticsEdit
        ortho = New PatientOrthoticsEdit(gnCurrentPatientId, 0)

        ' Each new editor gets its own subscription, and its event repopulates the whole grid, not
        ' just the new record.
        AddHandler ortho.Populate, AddressOf Populate
        CenterWindowInTab(ortho)
        ortho.Show()

    End Sub

    Private Sub pbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEdit.Click
        ' Row 0 is the header, so only a value above 0 means a data row is selected.
        If Me.fgOrthotics.Row > 0 Then
            Dim ortho As PatientOrthoticsEdit
            ' Passes the hidden OrthoticId cell, converted to Integer, so the editor opens that
            ' existing record rather than a new one (id 0).
            ortho = New PatientOrthoticsEdit(gnCurrentPatientId, CType(fgOrthotics.Item(Me.fgOrthotics.Row, "OrthoticId"), Integer))
            CenterWindowInTab(ortho)

            AddHandler ortho.Populate, AddressOf Populate
            ortho.Show()
        Else
            MessageBox.Show("Please choose a row before pressing Edit")
        End If
    End Sub

    ''' <summary>
    ''' Double-clicks on either grid go through the Edit button, so they get the same selection
    ''' check.
    ''' </summary>
    Private Sub fgActiveMedication_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgAct.DoubleClick, fgOrthotics.DoubleClick
        pbEdit.PerformClick()
    End Sub

    Private Sub pbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrint.Click
        If Me.fgOrthotics.Row > 0 Then
            Dim reportv As ReportViewer
            reportv = New ReportViewer(gnCurrentPatientId, CType(fgOrthotics.Item(Me.fgOrthotics.Row, "OrthoticId"), Integer), ReportType.PATIENT_ORTHOTICS, False)
            ' Not top-level, so the viewer can be placed within the tab by CenterWindowInTab
            ' instead of opening as a separate window.
            reportv.TopLevel = False

            CenterWindowInTab(reportv)

            reportv.Show()
        Else
            MessageBox.Show("Please choose a row before pressing Print")
        End If
    End Sub

    Private Sub pbPrintExam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrintExam.Click
        If Me.fgOrthotics.Row > 0 Then
            Dim reportv As ReportViewer
            ' Identical to pbPrint_Click except for the final True argument passed to
            ' ReportViewer.
            reportv = New ReportViewer(gnCurrentPatientId, CType(fgOrthotics.Item(Me.fgOrthotics.Row, "OrthoticId"), Integer), ReportType.PATIENT_ORTHOTICS, True)
            reportv.TopLevel = False

            CenterWindowInTab(reportv)

            reportv.Show()
        Else
            MessageBox.Show("Please choose a row before pressing Print")
        End If
    End Sub
End Class
