' Lists lab result records in a grid and lets the user link, view, add or edit them. What it shows
' and which buttons appear depend on the Origin value given to the constructor. With Origin 2 it
' shows one patient's results, with test names gathered from a second table. With any other Origin
' it lists results whose patient_id is null and shows the name stored on each record. Populate
' rebuilds the grid from the database; it runs on construction, in LoadComplete, after a link, and
' whenever a child window raises UpdatePatientResults. Column 0 of each data row holds
' lab_result_id, which the select, view and edit handlers read to find the record.
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper
Imports swClinicalDecisions

Public Class PatientPendingLabResults

    ''' <summary>
    ''' Raised after a link attempt, so a parent window that added a handler (as pbLinkResults_Click
    ''' does with Populate) reloads its own grid.
    ''' </summary>
    Public Event UpdatePatientResults()
    Private _PatientId As Integer
    ''' <summary>
    ''' 1 hides the select and link buttons. 2 is the per-patient view with New and Edit. Any other
    ''' value, such as the 3 passed by pbLinkResults_Click, keeps Select for linking unassigned
    ''' results.
    ''' </summary>
    Private _Origin As Integer

    Public Sub New(ByVal PatientId As Integer, ByVal Origin As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        _PatientId = PatientId
        _Origin = Origin
        ' The grid is filled before the buttons are configured, and LoadComplete fills it again.
        Populate()

        If Origin = 1 Then
            pbSelect.Visible = False
            pbLinkResults.Visible = False
        ElseIf Origin = 2 Then
            pbSelect.Visible = False
            Me.Text = "Patient Lab Results"
            btnNew.Enabled = True
            btnEdit.Enabled = True
            btnNew.Visible = True
            btnEdit.Visible = True
        Else
            pbLinkResults.Visible = False
        End If

    End Sub

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        ' Sets two-line headers and resizes the header row before the grid is refilled.
        fgPendingLabs.Cols(1).Caption = "Date Entered/" & vbCrLf & "Received"
        fgPendingLabs.Cols(2).Caption = "Date of" & vbCrLf & "Message"
        fgPendingLabs.AutoSizeRow(0)

        Populate()

    End Function

    Private Sub Populate()
        Dim strTestName As String = ""
        Dim drMain As SqlClient.SqlDataReader
        Dim drTests As SqlClient.SqlDataReader
        Dim rNew As C1.Win.C1FlexGrid.Row
        Dim sSQL As String
        Dim LabId As Integer
        Dim dtDate As Date

        ' Clears every row except header row 0. Data rows therefore start at 1, which is why the
        ' handlers treat Row > 0 as a selection.
        fgPendingLabs.Rows.RemoveRange(1, fgPendingLabs.Rows.Count - 1)
        ' In the per-patient view, the sex, birth date and pat_id columns are hidden and column 3
        ' is relabelled Tests.
        If _Origin = 2 Then
            sSQL = "select lab_result_id, family_name, given_name, middle_name, suffix, sex, " & _
                  "date_of_birth, pat_id, create_dt, message_created_dt, test_name from patient_lab_results " & _
                  "WHERE patient_id = " & _PatientId.ToString & " ORDER BY test_date DESC"
            fgPendingLabs.Cols(4).Visible = False
            fgPendingLabs.Cols(5).Visible = False
            fgPendingLabs.Cols(6).Visible = False
            fgPendingLabs.Cols(3).Caption = "Tests"
        Else
            sSQL = "select lab_result_id, family_name, given_name, middle_name, suffix, sex, " & _
                  "date_of_birth, pat_id, create_dt, message_created_dt, test_name from patient_lab_results " & _
                  "WHERE patient_id is null ORDER BY test_date DESC"
        End If

        ' The outer reader uses gDBConnection1 and the per-row test query uses gDBConnection2. A
        ' SqlClient connection normally allows only one open reader, and the outer one stays open
        ' during the loop.
        drMain = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        While drMain.Read
            ' For Origin 2, the main row's test_name is kept and each distinct test name is
            ' appended on its own line. "CBC" plus tests "HGB" and "WBC" gives three lines; if
            ' test_name is empty, the first test replaces it.
            strTestName = sNullToEmpty(drMain("test_name"))
            rNew = fgPendingLabs.Rows.Add
            If _Origin = 2 Then 'Patient Lab Results (lab module)
                sSQL = "select distinct test_name from patient_lab_results_tests WHERE lab_result_id = " & intNullToEmpty(drMain("lab_result_id")).ToString
                drTests = dbHelper.ExecuteReader(gDBConnection2, CommandType.Text, sSQL)
                While drTests.Read
                    If strTestName = "" Then
                        strTestName = sNullToEmpty(drTests("test_name"))
                    Else
                        strTestName = strTestName & vbCrLf & sNullToEmpty(drTests("test_name"))
                    End If
                End While
                drTests.Close()
            Else
                ' For other origins, column 3 shows the patient name instead. The middle name is
                ' added only when present, but the suffix is always appended after a space.
                strTestName = sNullToEmpty(drMain("given_name"))
                If sNullToEmpty(drMain("middle_name")) <> "" Then
                    strTestName = strTestName & " " & sNullToEmpty(drMain("middle_name"))
                End If
                strTestName = strTestName & " " & sNullToEmpty(drMain("family_name"))
                strTestName = strTestName & " " & sNullToEmpty(drMain("suffix"))
            End If
            rNew(0) = intNullToEmpty(drMain("lab_result_id"))
            rNew(1) = dtNullToEmpty(drMain("create_dt")).ToShortDateString
            ' Ordinal 9 is message_created_dt in the select list. When it is null, column 2
            ' repeats create_dt.
            If drMain.IsDBNull(9) = True Then
                rNew(2) = dtNullToEmpty(drMain("create_dt")).ToShortDateString
            Else
                rNew(2) = dtNullToEmpty(drMain("message_created_dt")).ToShortDateString
            End If
            rNew(3) = strTestName
            rNew(4) = sNullToEmpty(drMain("sex"))
            rNew(5) = dtNullToEmpty(drMain("date_of_birth")).ToShortDateString
            rNew(6) = sNullToEmpty(drMain("pat_id"))
            ' Word wrap and row autosizing let multi-line test lists show in full. They are
            ' reapplied after every added row.
            fgPendingLabs.Styles.Normal.WordWrap = True
            fgPendingLabs.AutoSizeRows()
        End While
        drMain.Close()
    End Sub

    Private Sub pbSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSelect.Click
        Dim strSQL As String
        Dim nId As Integer

        If fgPendingLabs.Row > 0 Then
            ' A Yes answer runs the UPDATE; a failed update only shows a message box.
            If MessageBox.Show("Do you wish to link the selected lab result(s) to this patient.", "Validation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Try
                    nId = fgPendingLabs(fgPendingLabs.Row, 0)
                    strSQL = "UPDATE patient_lab_results SET patient_id = " & _PatientId.ToString & " WHERE lab_result_id = " & nId.ToString
                    dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, strSQL)
                Catch
                    MessageBox.Show("Error During Update ! !")
                End Try
            End If
            ' The reload, the event and the clinical decision check all run whether the user
            ' answered Yes or No.
            Populate()
            RaiseEvent UpdatePatientResults()

            Dim alDecisions As New ArrayList()
            Dim ClinicalDecisions As ClinicalDecisionsViewer
            ' Decisions run for the global gnCurrentPatientId rather than _PatientId, and the
            ' viewer opens only if at least one decision is returned.
            alDecisions = RunClinicalDecisions(gnCurrentPatientId)

            If alDecisions.Count > 0 Then
                ClinicalDecisions = New ClinicalDecisionsViewer(alDecisions)
                CenterWindowInTab(ClinicalDecisions)
                ClinicalDecisions.Show()
            End If
        Else
            MessageBox.Show("Please choose a row before pressing Select")
        End If
    End Sub

    Private Sub fgPendingLabs_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgPendingLabs.DoubleClick
        ' A double-click goes through the same path as the View Details button.
        pbViewDetails.PerformClick()
    End Sub

    Private Sub pbViewDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbViewDetails.Click
        Dim PatientLabResultsWindow As PatientLabResults
        If fgPendingLabs.Row > 0 Then
            PatientLabResultsWindow = New PatientLabResults(fgPendingLabs(fgPendingLabs.Row, 0), _PatientId)
            ' A positive patient id centres the detail window in the tab; 0 or less centres it in
            ' the MDI parent.
            If _PatientId > 0 Then
                CenterWindowInTab(PatientLabResultsWindow)
            Else
                CenterMdiWindow(PatientLabResultsWindow)
            End If
            PatientLabResultsWindow.Show()
        Else
            MessageBox.Show("Please choose a row before pressing Select")
        End If
    End Sub

    Private Sub pbLinkResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLinkResults.Click
        Dim LabsWindow As PatientPendingLabResults
        ' Opens a second instance of this form with Origin 3 for the global current patient. A
        ' link made there reloads this grid through UpdatePatientResults.
        LabsWindow = New PatientPendingLabResults(gnCurrentPatientId, 3)
        AddHandler LabsWindow.UpdatePatientResults, AddressOf Populate
        CenterWindowInTab(LabsWindow)
        LabsWindow.Show()
    End Sub


    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim NewLabResult As PatientLabResultsEdit
        ' Id 0 is passed for a new record, and this grid reloads when the edit window raises
        ' UpdatePatientResults.
        NewLabResult = New PatientLabResultsEdit(0)
        AddHandler NewLabResult.UpdatePatientResults, AddressOf Populate
        CenterWindowInTab(NewLabResult)
        NewLabResult.Show()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim NewLabResult As PatientLabResultsEdit

        If fgPendingLabs.Row > 0 Then
            ' Passes the selected row's lab_result_id from column 0 to the edit window.
            NewLabResult = New PatientLabResultsEdit(fgPendingLabs(fgPendingLabs.Row, 0))
            AddHandler NewLabResult.UpdatePatientResults, AddressOf Populate
            CenterWindowInTab(NewLabResult)
            NewLabResult.Show()
        Else
            MessageBox.Show("No row has been selected.")
        End If

    End Sub

End Class
