Imports C1.Win.C1FlexGrid
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patientactivities
Imports Melralin.Solutions.swWindowControls

''' <summary>The lab result screens: the patient's list, unmatched results and linking, a result's observations, details, specimen, notes, entry and edit, MedlinePlus.</summary>
Public Class LabResultsTests

    Public Sub New()
        TestSupport.StartDatabase()
    End Sub

    ''' <summary>An imported result (patient id or Nothing for unmatched): one test, a low observation and its child, notes and a specimen.</summary>
    Private Shared Function AddImported(patientId As Object, Optional flag As String = "L") As Integer
        ' Three separate max+1 ids; the observation id is used for the first observation and id+1
        ' for its child.
        Dim id As Integer = CInt(Scalar("SELECT ISNULL(MAX(lab_result_id), 0) + 1 FROM dbo.patient_lab_results"))
        Dim testId As Integer = CInt(Scalar("SELECT ISNULL(MAX(lab_result_test_id), 0) + 1 FROM dbo.patient_lab_results_tests"))
        Dim obsId As Integer = CInt(Scalar("SELECT ISNULL(MAX(lab_result_observ_id), 0) + 1 FROM dbo.patient_lab_results_observ"))
        ' Passing Nothing as patientId leaves the result unmatched; these demographic columns feed
        ' the unmatched queue's name column and the details form.
        Exec("INSERT INTO dbo.patient_lab_results (lab_result_id, patient_id, test_date, family_name, given_name, middle_initial, suffix, sex, date_of_birth, pat_id, create_dt, message_created_dt) " &
             "VALUES (@p0, @p1, '2024-03-05', 'Lee', 'Ann', 'M', 'Jr', 'F', '1970-04-02', 'X55', '2024-03-06', '2024-03-05')", id, patientId)
        ' report_dt is stored as compact digit text and appears unchanged after the test name in
        ' the results grid's header row.
        Exec("INSERT INTO dbo.patient_lab_results_tests (lab_result_test_id, lab_result_id, test_name, report_dt, fo_identifier, op_surname) VALUES (@p0, @p1, 'Complete blood count', '20240305', 'FO-9', 'Smith')", testId, id)
        ' The flag parameter defaults to "L"; an "L" or "H" flag is what makes linking or saving
        ' raise the abnormal-result alert.
        Exec("INSERT INTO dbo.patient_lab_results_observ (lab_result_observ_id, lab_result_test_id, lab_result_id, obs_identifier, obs_text, obs_result, unit_identifier, abnormal_flags, org_name, org_dir_surname, org_dir_identifier, org_dir_type_code) " &
             "VALUES (@p0, @p1, @p2, '718-7', 'Hemoglobin', '10.1', 'g/dL', @p3, 'Acme Lab', 'House', '1234', 'NPI')", obsId, testId, id, flag)
        ' The second observation points to the first through parent_lab_result_observ_id and has
        ' no flag or unit.
        Exec("INSERT INTO dbo.patient_lab_results_observ (lab_result_observ_id, lab_result_test_id, lab_result_id, obs_identifier, obs_text, obs_result, parent_lab_result_observ_id) VALUES (@p0, @p1, @p2, '789-8', 'Erythrocytes', '4.5', @p3)", obsId + 1, testId, id, obsId)
        ' A note with NULL lab_result_observ_id belongs to the whole result and shows in the Notes
        ' window; the next note belongs to the first observation and shows in its details.
        Exec("INSERT INTO dbo.patient_lab_results_note (lab_result_id, lab_result_observ_id, comment) VALUES (@p0, NULL, 'Fasting sample.')", id)
        Exec("INSERT INTO dbo.patient_lab_results_note (lab_result_id, lab_result_observ_id, comment) VALUES (@p0, @p1, 'Repeat in 3 months.')", id, obsId)
        Exec("INSERT INTO dbo.patient_lab_results_specimen (lab_result_id, spec_text, cond_text) VALUES (@p0, 'Blood venous', 'Good')", id)
        Return id
    End Function

    Private Shared Function RowOf(grid As C1FlexGrid, col As Object, value As Object) As Integer
        ' Data rows run from 1 to Count−1, skipping the header row; values are compared as
        ' strings, so col can be a name or an index, and First throws when no row matches.
        Return Enumerable.Range(1, grid.Rows.Count - 1).First(Function(r) Convert.ToString(grid(r, col)) = value.ToString())
    End Function

    <Fact>
    Public Sub ListsThePatientsResults()
        Dim pid As Integer = NewPatient()
        AddImported(pid)
        ' This result is inserted with minimal columns and no tests or observations, with
        ' test_name on the header row; its id is worked out inside the SQL as MAX+1.
        Exec("INSERT INTO dbo.patient_lab_results (lab_result_id, patient_id, test_date, test_name, create_dt) VALUES ((SELECT MAX(lab_result_id) + 1 FROM dbo.patient_lab_results), @p0, '2024-02-01', 'Glucose', '2024-02-01')", pid)
        ' The second argument picks the screen's behaviour: these tests use 1 for the unmatched
        ' queue with patient 0, 2 for a patient's list and 3 for linking to a patient.
        Dim list As New PatientPendingLabResults(pid, 2)
        list.Show()
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(list, "fgPendingLabs")
        ' The imported result comes first and takes its name from its test row, while the
        ' hand-made one uses its own test_name.
        Assert.Equal({"Complete blood count", "Glucose"}, Column(grid, 3))
        ' Column 1 is create_dt and column 2 is test_date, which is why the imported row differs
        ' between them while the hand-made row does not.
        Assert.Equal({"3/6/2024", "2/1/2024"}, Column(grid, 1))
        Assert.Equal({"3/5/2024", "2/1/2024"}, Column(grid, 2))
        ' In list mode column 4 is hidden and new entry is offered.
        Assert.False(grid.Cols(4).Visible)
        Assert.True(Ctl(Of Button)(list, "btnNew").Visible)
        list.Close()
    End Sub

    <Fact>
    Public Sub ListsUnmatchedResultsAndLinksOneWithDecisionCheck()
        Dim pid As Integer = NewPatient()
        Dim id As Integer = AddImported(Nothing, "H")
        Dim queue As New PatientPendingLabResults(0, 1)
        queue.Show()
        Dim r As Integer = RowOf(Ctl(Of C1FlexGrid)(queue, "fgPendingLabs"), 0, id)
        ' The queue's name column joins given name, family name and suffix; the middle initial is
        ' left out.
        Assert.Equal("Ann Lee Jr", Ctl(Of C1FlexGrid)(queue, "fgPendingLabs")(r, 3))
        ' The queue mode cannot link, so its Select button is hidden.
        Assert.False(Ctl(Of Button)(queue, "pbSelect").Visible)
        queue.Close()

        Dim link As New PatientPendingLabResults(pid, 3)
        link.Show()
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(link, "fgPendingLabs")
        grid.Row = RowOf(grid, 0, id)
        ' Linking asks once for confirmation, and the answer here is Yes.
        Dim texts As List(Of String) = AnswerDialogs(Sub() Click(link, "pbSelect"), DialogResult.Yes)
        Assert.Equal({"Do you wish to link the selected lab result(s) to this patient."}, texts)
        Assert.Equal(pid, CInt(Scalar("SELECT patient_id FROM dbo.patient_lab_results WHERE lab_result_id = @p0", id)))
        ' Once linked, the result is no longer unmatched and drops out of the grid.
        Assert.DoesNotContain(id.ToString(), Column(grid, 0))
        ' Linking a result flagged "H" opens the clinical decisions viewer carrying the
        ' abnormal-result alert.
        Dim alerts As swClinicalDecisions.ClinicalDecisionsViewer = Opened(Of swClinicalDecisions.ClinicalDecisionsViewer)()
        Assert.Contains("A lab result of the patient is flagged abnormal (high or low).", alerts.lstAlerts.Items.Cast(Of String)())
        alerts.Close()
        link.Close()
    End Sub

    <Fact>
    Public Sub ShowsAResultsTestsAndObservations()
        Dim pid As Integer = NewPatient()
        Dim id As Integer = AddImported(pid)
        Dim list As New PatientPendingLabResults(pid, 2)
        list.Show()
        ' Row 1 is the first data row, just below the header.
        Ctl(Of C1FlexGrid)(list, "fgPendingLabs").Row = 1
        Click(list, "pbViewDetails")
        Dim result As PatientLabResults = Opened(Of PatientLabResults)()
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(result, "fgLabResults")
        ' The first data row is the test row, which joins the test name and report_dt and has no
        ' LOINC code; the observation rows follow it.
        Assert.Equal({"Test Name/Report Date", "Hemoglobin", "Erythrocytes"}, Column(grid, "observation"))
        Assert.Equal({"Complete blood count / 20240305", "10.1", "4.5"}, Column(grid, "result"))
        Assert.Equal({Nothing, "718-7", "789-8"}, Column(grid, "loinc_code"))
        ' The parent observation and its child both use the same "ParentChild1" style instance.
        Assert.Same(grid.Styles("ParentChild1"), grid.Rows(2).Style)
        Assert.Same(grid.Styles("ParentChild1"), grid.Rows(3).Style)
        result.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub ShowsObservationDetailsSpecimenAndNotes()
        Dim pid As Integer = NewPatient()
        Dim id As Integer = AddImported(pid)
        ' The results form opens directly from the result and patient ids, without going through
        ' the list.
        Dim result As New PatientLabResults(id, pid)
        result.Show()
        ' Row 2 is the first observation, the one that owns the observation-level note.
        Ctl(Of C1FlexGrid)(result, "fgLabResults").Row = 2
        Click(result, "pbLabDetails")
        Dim details As PatientLabResultsDetails = Opened(Of PatientLabResultsDetails)()
        ' The details form mixes header columns (patient name and date of birth), test columns
        ' (fo_identifier, op_surname), organisation columns and the selected observation's own
        ' note.
        Assert.Equal({"Ann", "M", "4/2/1970", "FO-9", "Acme Lab", "House", "NPI", "Smith", "Repeat in 3 months."},
                     {"txtPatFirstName", "txtPatMiddleName", "txtPatDateofBirth", "txtOrdFillerNumber", "txtPOName", "txtDirLastName", "txtDirIdentifierType", "txtOPLastName", "txtComment"}.Select(Function(n) Ctl(Of TextBox)(details, n).Text))
        details.Close()
        ' Specimen and Notes read result-level rows, so no other row has to be selected first.
        Click(result, "pbSpecimen")
        Dim specimen As PatientLabResultsSpecimen = Opened(Of PatientLabResultsSpecimen)()
        Assert.Equal("Blood venous", Ctl(Of TextBox)(specimen, "txtSpecimenType").Text)
        Assert.Equal("Good", Ctl(Of TextBox)(specimen, "txtCondition").Text)
        specimen.Close()
        Click(result, "pbNotes")
        Dim note As PatientLabResultsNote = Opened(Of PatientLabResultsNote)()
        Assert.Equal("Fasting sample.", Ctl(Of TextBox)(note, "txtComment").Text)
        note.Close()
        result.Close()
    End Sub

    <Fact>
    Public Sub EntersAResultByHandAndEditsIt()
        Dim pid As Integer = NewPatient()
        ' A lab order with one detail line (order_id 3) gives the order combo something to select.
        Dim orderId As Integer = CInt(Scalar("SELECT ISNULL(MAX(patient_order_id), 0) + 1 FROM dbo.patient_orders"))
        Exec("INSERT INTO dbo.patient_orders (patient_order_id, patient_id, order_type) VALUES (@p0, @p1, 'Lab')", orderId, pid)
        Exec("INSERT INTO dbo.patient_orders_detail (patient_id, patient_order_id, order_id) VALUES (@p0, @p1, 3)", pid, orderId)
        Dim list As New PatientPendingLabResults(pid, 2)
        list.Show()
        Click(list, "btnNew")
        Dim edit As PatientLabResultsEdit = Opened(Of PatientLabResultsEdit)()
        For Each pair As String() In {({"txtTestName", "Hemoglobin A1c"}), ({"txtTestResultValue", "8.2"}), ({"txtTestUnitMeasure", "%"}), ({"txtNormalRange", "4.0-5.6"}),
                                     ({"txtAbnormalFlag", "H"}), ({"txtLoincCode", "4548-4"}), ({"txtFacilityName", "Clinic lab"}), ({"txtFacilityStreet", "1 Main St"}),
                                     ({"txtFacilityCity", "Springfield"}), ({"txtFacilityState", "IL"}), ({"txtFacilityZipCode", "62701"})}
            Ctl(Of TextBox)(edit, pair(0)).Text = pair(1)
        Next
        Ctl(Of swComboBox)(edit, "cmbOrder").SelectedValue = orderId
        Dim item As swComboBox = Ctl(Of swComboBox)(edit, "cmbLinkedItem")
        ' Once the order is chosen, the linked-item combo offers exactly one entry, whose text
        ' matches the test name typed above.
        Assert.Equal({"Hemoglobin A1c"}, item.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
        item.SelectedIndex = 0
        Assert.Empty(AnswerDialogs(Sub() Click(edit, "swButtonSave")))
        Dim id As Integer = CInt(Scalar("SELECT lab_result_id FROM dbo.patient_lab_results WHERE patient_id = @p0", pid))
        ' "8.2" is stored with numeric_result 'Y'; order_id comes from the order's detail row and
        ' patient_order_id from the chosen order.
        Assert.Equal("Y|3|" & orderId, Scalar("SELECT numeric_result + '|' + CAST(order_id AS varchar(10)) + '|' + CAST(patient_order_id AS varchar(10)) FROM dbo.patient_lab_results WHERE lab_result_id = @p0", id))
        ' No test date is typed, and the saved test_date is today.
        Assert.Equal(Today, Scalar("SELECT test_date FROM dbo.patient_lab_results WHERE lab_result_id = @p0", id))
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(list, "fgPendingLabs")
        Assert.Equal({"Hemoglobin A1c"}, Column(grid, 3))
        Assert.Equal({Today.ToShortDateString}, Column(grid, 1))
        ' The abnormal flag "H" makes the save open a decision viewer, which is closed before the
        ' edit step.
        Opened(Of swClinicalDecisions.ClinicalDecisionsViewer)().Close()

        grid.Row = 1
        Click(list, "btnEdit")
        ' Edit reopens the same result with its linked item restored.
        edit = Opened(Of PatientLabResultsEdit)()
        Assert.Equal("Hemoglobin A1c", Ctl(Of swComboBox)(edit, "cmbLinkedItem").Text)
        Ctl(Of TextBox)(edit, "txtTestResultValue").Text = "positive"
        Assert.Empty(AnswerDialogs(Sub() Click(edit, "swButtonSave")))
        ' Changing the value to "positive" turns numeric_result to 'N', against 'Y' for "8.2".
        Assert.Equal("positive|N", Scalar("SELECT test_result_value + '|' + numeric_result FROM dbo.patient_lab_results WHERE lab_result_id = @p0", id))
        ' ToList copies the viewers first, because closing a form changes OpenForms while it is
        ' being walked.
        For Each f As Form In Application.OpenForms.OfType(Of swClinicalDecisions.ClinicalDecisionsViewer)().ToList()
            f.Close()
        Next
        list.Close()
    End Sub

    <Fact>
    Public Sub InfoIconOpensMedlinePlusForTheObservation()
        Dim pid As Integer = NewPatient()
        Dim result As New PatientLabResults(AddImported(pid), pid)
        result.Show()
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(result, "fgLabResults")
        grid.Row = 2
        ' The mouse over the info column (column 0), then a click.
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Control).GetMethod("OnMouseMove", flags).Invoke(grid, {New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
        GetType(Control).GetMethod("OnClick", flags).Invoke(grid, {EventArgs.Empty})
        ' The MedlinePlus window is found by its title, and Last takes the newest one.
        Dim page As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Text = "MedlinePlus")
        Dim text As String = Ctl(Of Control)(page, "wB").Text
        ' The page text carries the LOINC code system identifier and the observation's loinc_code.
        Assert.Contains("2.16.840.1.113883.6.1", text)
        Assert.Contains("718-7", text)
        page.Close()
        result.Close()
    End Sub

    <Fact>
    Public Sub EmptyEntryIsRefusedAndButtonsNeedARow()
        Dim pid As Integer = NewPatient()
        Dim list As New PatientPendingLabResults(pid, 2)
        list.Show()
        ' With no data rows, both buttons refuse with a message.
        Assert.Equal({"No row has been selected."}, AnswerDialogs(Sub() Click(list, "btnEdit")))
        Assert.Equal({"Please choose a row before pressing Select"}, AnswerDialogs(Sub() Click(list, "pbViewDetails")))
        Click(list, "btnNew")
        Dim edit As PatientLabResultsEdit = Opened(Of PatientLabResultsEdit)()
        Dim texts As List(Of String) = AnswerDialogs(Sub() Click(edit, "swButtonSave"))
        ' All failed checks are joined into a single message of ten CRLF-separated lines, starting
        ' with the test-name check.
        Assert.Equal(10, Assert.Single(texts).Split({vbCrLf}, StringSplitOptions.None).Length)
        Assert.StartsWith("Please enter the test name for the test name field.", texts(0))
        ' A refused save writes no result row.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_lab_results WHERE patient_id = @p0", pid)))
        edit.Close()
        list.Close()
    End Sub

End Class
