Imports C1.Win.C1FlexGrid
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patient
Imports melralin.solutions.chirowrite.patientactivities
Imports Melralin.Solutions.chirowrite.officeactivities

''' <summary>Amendments with a linked document; incorporated documents; reconciliation of a received CCDA.</summary>
Public Class CCDATests

    ''' <summary>
    ''' The sample CCDA is read once for the class. Incorporate stores its text in the CCDA row of
    ''' patient_incorporated_data, and the last test passes it straight to the MergeProblemsCCDA
    ''' constructor.
    ''' </summary>
    Private Shared ReadOnly Ccda As String = File.ReadAllText(Path.Combine(TestSupport.RepoRoot, "tests", "data", "ccda-sample.xml"))

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the database is started before every test.
    ''' Each test then makes its own patient.
    ''' </summary>
    Public Sub New()
        TestSupport.StartDatabase()
    End Sub

    ''' <summary>A patient with a case, a visit diagnosed with low back pain, one medication and one allergy.</summary>
    Private Shared Function NewPatientWithChart() As Integer
        ' The new id is one past the highest patient id, plus 5000. The same number is then used
        ' as the case, visit, medication and allergy id, so later queries can find each of those
        ' rows by pid alone. For example, with an empty table the id is 0 + 1 + 5000 = 5001.
        Dim pid As Integer = CInt(TestSupport.Scalar("select isnull(max(patient_id), 0) + 1 from patient")) + 5000
        ' The forms read the current patient from this global, so it has to be set before any form
        ' is opened.
        swglobals.gnCurrentPatientId = pid
        TestSupport.Exec("insert into patient (patient_id, first_name, last_name) values (@p0, 'Ann', 'Sample')", pid)
        TestSupport.Exec("insert into cases (case_id, patient_id, provider_id) values (@p0, @p0, 3)", pid)
        TestSupport.Exec("insert into visits (visit_id, patient_id, case_id, visit_date, visit_type_id) values (@p0, @p0, @p0, '2024-02-01', 1)", pid)
        ' The chart's only problem is diagnostic id 1 at sequence 1. Its SNOMED concept is the one
        ' the merge tests expect to see described as "Low back pain".
        TestSupport.Exec("insert into phys_exam_diagnosis (visit_id, diagnostic_id, sequence_no, snomed_ct_id, onset_dt, row_version) values (@p0, 1, 1, 279039007, '2024-02-01', 1)", pid)
        TestSupport.Exec("insert into patient_medications (medications_id, patient_id, medication, rxnorm_id, strength_value, strength_unit, status, route) values (@p0, @p0, 'Ibuprofen', '197806', '400', 'mg', 'Active', 'ORAL')", pid)
        TestSupport.Exec("insert into patient_medication_allergy (medication_allergy_id, patient_id, medication, reaction, status, rxnorm_id) values (@p0, @p0, 'Sulfa', 'Rash', 'Active', '10180')", pid)
        Return pid
    End Function

    ''' <summary>
    ''' The test saves a new amendment, checks the stored row, then reopens the same row by its id.
    ''' Changing its status there updates that row rather than adding another one.
    ''' </summary>
    <Fact>
    Public Sub AmendmentAddAndEdit()
        Dim pid As Integer = NewPatientWithChart()
        ' An id of 0 opens the form for a new amendment. Its real id is read back from the table
        ' after the save.
        Using frm As New PatientAmendmentsEdit(0, pid)
            frm.Show()
            Ctl(Of ComboBox)(frm, "cmbSource").Text = "Patient"
            Ctl(Of TextBox)(frm, "txtRequestedBy").Text = "Ann Sample"
            ' The first entry in the employee list is the one the assertion below expects to be
            ' stored as accepted_employee_id 2.
            Ctl(Of ComboBox)(frm, "cmbEmployees").SelectedIndex = 0
            Ctl(Of TextBox)(frm, "txtComment").Text = "Wrong birth date"
            Ctl(Of Button)(frm, "swButtonSave").PerformClick()
        End Using
        ' The patient is new, so only one amendment exists for it and the scalar query returns
        ' that amendment's id.
        Dim id As Integer = CInt(TestSupport.Scalar("select amendment_id from amendments where patient_id = @p0", pid))
        ' Three separate scalar reads are joined with "|" so that one assertion checks them all.
        ' The status comes out as Accepted even though cmbStatus was never set in the first form.
        Assert.Equal("Accepted|Ann Sample|2", String.Join("|", TestSupport.Scalar("select status from amendments where amendment_id = @p0", id), TestSupport.Scalar("select requested_by from amendments where amendment_id = @p0", id), TestSupport.Scalar("select accepted_employee_id from amendments where amendment_id = @p0", id)))
        Using frm As New PatientAmendmentsEdit(id, pid)
            frm.Show()
            Assert.Equal("Wrong birth date", Ctl(Of TextBox)(frm, "txtComment").Text)
            ' Setting the combo box's Text is what picks the Denied status here.
            Ctl(Of ComboBox)(frm, "cmbStatus").Text = "Denied"
            Ctl(Of Button)(frm, "swButtonSave").PerformClick()
        End Using
        Assert.Equal("Denied", TestSupport.Scalar("select status from amendments where amendment_id = @p0", id))
    End Sub

    ''' <summary>
    ''' The test links a document, opens it, unlinks it, and checks what the amendments table and
    ''' the audit log hold after each save.
    ''' </summary>
    <Fact>
    Public Sub AmendmentLinkUnlinkAndOpen()
        Dim pid As Integer = NewPatientWithChart()
        ' The document path is only recorded at first. The file itself is written just before the
        ' first click, then deleted before the second click.
        Dim doc As String = Path.Combine(Path.GetTempPath(), "amendment-" & pid & ".txt")
        ' The image row gets the patient's id as its image_id, so the later check that image_id
        ' equals pid proves this row was the one linked.
        TestSupport.Exec("insert into patient_images (image_id, patient_id, image_path, image_type_id) values (@p0, @p0, @p1, 1)", pid, doc)
        Using frm As New PatientAmendmentsEdit(0, pid)
            frm.Show()
            Ctl(Of ComboBox)(frm, "cmbSource").Text = "Provider"
            Ctl(Of ComboBox)(frm, "cmbEmployees").SelectedIndex = 1
            Ctl(Of Button)(frm, "pbLinkDocuments").PerformClick()
            ' The link button opens the PatientImages picker. Single also asserts that exactly one
            ' picker is open.
            Dim picker As PatientImages = Application.OpenForms.OfType(Of PatientImages)().Single()
            Ctl(Of ListView)(picker, "lvImages").Items(0).Selected = True
            Ctl(Of Button)(picker, "pbLink").PerformClick()
            Dim link = Ctl(Of LinkLabel)(frm, "lnkFilePath")
            Assert.Equal(doc, link.Text)
            ' The linked document opens in the program's browser window; a missing one gives the message.
            Dim clickLink As Action = Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
            File.WriteAllText(doc, "Letter: corrected birth date")
            clickLink()
            ' The browser window is found as the last open form that has a control named wB. The
            ' same lookup is used for the CCR view later.
            Dim shown As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Controls.ContainsKey("wB"))
            Assert.Equal("Letter: corrected birth date", shown.Controls("wB").Text)
            shown.Close()
            File.Delete(doc)
            ' With the file gone, the second click shows only the missing-file message.
            ' AnswerDialogs returns the text of each dialog shown during the action.
            Assert.Equal({"Can not open file. File does not exist."}, TestSupport.AnswerDialogs(clickLink))
            Ctl(Of Button)(frm, "swButtonSave").PerformClick()
        End Using
        Dim id As Integer = CInt(TestSupport.Scalar("select amendment_id from amendments where patient_id = @p0", pid))
        Assert.Equal(pid, CInt(TestSupport.Scalar("select image_id from amendments where amendment_id = @p0", id)))
        ' Saving a link writes one audit row with action C, naming the linked path.
        Assert.Equal("Amendment Linked Item - '" & doc & "'", TestSupport.Scalar("select original_version from audit_log where patient_id = @p0 and action = 'C'", pid))
        Using frm As New PatientAmendmentsEdit(id, pid)
            frm.Show()
            Assert.Equal(doc, Ctl(Of LinkLabel)(frm, "lnkFilePath").Text)
            ' pbRemove resets the label to "None". After the save, the amendment's image_id is
            ' null again.
            Ctl(Of Button)(frm, "pbRemove").PerformClick()
            Assert.Equal("None", Ctl(Of LinkLabel)(frm, "lnkFilePath").Text)
            Ctl(Of Button)(frm, "swButtonSave").PerformClick()
        End Using
        Assert.Null(TestSupport.Scalar("select image_id from amendments where amendment_id = @p0", id))
    End Sub

    ''' <summary>Puts the sample CCDA and CCR into a folder of their own and lists them for the patient.</summary>
    Private Shared Function Incorporate(pid As Integer) As String
        ' The folder is named after the patient. Any existing copy is deleted first, so the folder
        ' holds exactly the two sample files.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "incorporated-" & pid)
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        For Each name As String In {"ccda-sample.xml", "ccr-sample.xml"}
            File.Copy(Path.Combine(TestSupport.RepoRoot, "tests", "data", name), Path.Combine(folder, name), True)
        Next
        ' The insert is positional, so the values follow the table's column order. The ids are pid
        ' * 10 and pid * 10 + 1, for example 50010 and 50011 for patient 5001. Only the CCDA row
        ' carries the document text; the CCR row has an empty string in that column.
        TestSupport.Exec("insert into patient_incorporated_data values (@p0, @p1, 'Referral', '2024-03-01', 'CCDA', @p2, @p3, 'ccda-sample.xml')", pid * 10, pid, Ccda, folder)
        TestSupport.Exec("insert into patient_incorporated_data values (@p0, @p1, 'Old record', '2024-03-02', 'CCR', '', @p2, 'ccr-sample.xml')", pid * 10 + 1, pid, folder)
        Return folder
    End Function

    ''' <summary>
    ''' The test checks that the list shows both incorporated files, that View routes a CCDA and a
    ''' CCR to different viewers, and that Remove deletes a row and audits the deletion.
    ''' </summary>
    <Fact>
    Public Sub IncorporatedListViewAndRemove()
        Dim pid As Integer = NewPatientWithChart()
        Dim folder As String = Incorporate(pid)
        Using frm As New ViewIncorporatedFiles()
            frm.Show()
            Dim grid = Ctl(Of C1FlexGrid)(frm, "fgIncorporated")
            ' Row 1 is the CCDA and row 2 is the CCR, in the order Incorporate inserted them.
            Assert.Equal({"CCDA", "CCR"}, Column(grid, "type"))
            Assert.Equal({"Referral", "Old record"}, Column(grid, "comment"))

            ' A CCDA opens in the CCD viewer, through the CDA stylesheet.
            grid.Row = 1
            Ctl(Of Button)(frm, "btnView").PerformClick()
            Dim viewer As ViewCCDA = Application.OpenForms.OfType(Of ViewCCDA)().Single()
            Dim page As String = Ctl(Of TextBox)(viewer, "txtDocument").Text
            Assert.Contains("Patient: Ann Sample", page)
            Assert.Contains("Allergies" & vbCrLf & "Penicillin G: Hives, moderate", page)
            viewer.Close()

            ' A CCR gets CCR.xsl beside it and a page naming it, shown through the stylesheet.
            grid.Row = 2
            Ctl(Of Button)(frm, "btnView").PerformClick()
            Dim shown As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Controls.ContainsKey("wB"))
            Assert.Contains("<li>Low back pain; Active</li>", shown.Controls("wB").Text)
            shown.Close()

            ' Row 2 is picked again before removing, so the CCR row is the one deleted.
            grid.Row = 2
            Ctl(Of Button)(frm, "btnRemove").PerformClick()
            Assert.Equal({"CCDA"}, Column(grid, "type"))
        End Using
        Assert.Equal(1, CInt(TestSupport.Scalar("select count(*) from patient_incorporated_data where patient_id = @p0", pid)))
        ' In VB, & binds more loosely than + and *, so the id is computed first. For pid 5001 the
        ' expected text is "50011 - CCR".
        Assert.Equal(pid * 10 + 1 & " - CCR", TestSupport.Scalar("select original_version from audit_log where patient_id = @p0 and action = 'D'", pid))
    End Sub

    ''' <summary>Opens the reconciliation of the patient's incorporated CCDA from the list, as the program does.</summary>
    Private Shared Function Reconcile(Of T As Form)(pid As Integer, button As String) As T
        ' The grid's row 1 is the CCDA, which btnRecon accepts. The named button on the
        ' ReconciliateCDA launcher opens the merge form of type T. The launcher and the list are
        ' closed, and the merge form is left open for the caller to save or close.
        Incorporate(pid)
        Dim list As New ViewIncorporatedFiles()
        list.Show()
        Ctl(Of C1FlexGrid)(list, "fgIncorporated").Row = 1
        Ctl(Of Button)(list, "btnRecon").PerformClick()
        Dim launcher As ReconciliateCDA = Application.OpenForms.OfType(Of ReconciliateCDA)().Single()
        Ctl(Of Button)(launcher, button).PerformClick()
        launcher.Close()
        list.Close()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    Private Shared Function Transitions(pid As Integer) As String
        ' Type, status and provider are joined into one string. Provider 3 comes from the case
        ' that NewPatientWithChart inserts.
        Return CStr(TestSupport.Scalar("select transition_type + ': ' + transition_status + ', provider ' + cast(provider_id as varchar(10)) from patient_transition_of_care where patient_id = @p0", pid))
    End Function

    <Fact>
    Public Sub MergeMedicationsAddsAndInactivatesThenChecks()
        Dim pid As Integer = NewPatientWithChart()
        ' This allergy row uses id pid + 1 so it stays apart from the Sulfa allergy, which uses
        ' pid.
        TestSupport.Exec("insert into patient_medication_allergy (medication_allergy_id, patient_id, medication, status) values (@p0 + 1, @p0, 'Lisinopril 10 MG Oral Tablet', 'Active')", pid)
        Dim frm = Reconcile(Of MergeMedicationsCCDA)(pid, "btnMed")
        Dim current = Ctl(Of C1FlexGrid)(frm, "fgCurrent")
        Dim file = Ctl(Of C1FlexGrid)(frm, "fgFile")
        ' Each medication cell has three lines: the name, the strength with its unit, and the
        ' RxNorm code.
        Assert.Equal({"Ibuprofen" & vbCrLf & "400 mg" & vbCrLf & "RxNorm: 197806"}, Column(current, "medication"))
        Assert.Equal({"Lisinopril 10 MG Oral Tablet" & vbCrLf & "10 mg" & vbCrLf & "RxNorm: 314076"}, Column(file, "medication"))
        Assert.Equal({"Take one tablet by mouth daily"}, Column(file, "patient_notes"))
        file.Row = 1
        ' Only the document's row is moved into the new list. The chart's ibuprofen is left out,
        ' so saving sets it to InActive.
        Ctl(Of Button)(frm, "btnFileDown").PerformClick()
        Ctl(Of Button)(frm, "swButtonSave").PerformClick()

        Assert.Equal("InActive", TestSupport.Scalar("select status from patient_medications where medications_id = @p0", pid))
        ' The added medication is the patient's only row whose id is not pid. Each column is read
        ' separately and joined with "|", and the effective date is formatted after them. The
        ' status is stored in lower case, as "active".
        Assert.Equal("active|314076|10|mg|ORAL|TABLET|Take one tablet by mouth daily|2024-01-05", String.Join("|", {"status", "rxnorm_id", "strength_value", "strength_unit", "route", "form", "patient_notes"}.Select(Function(c) CStr(TestSupport.Scalar("select " & c & " from patient_medications where patient_id = @p0 and medications_id <> @p0", pid)))) & "|" & CDate(TestSupport.Scalar("select effective_dt from patient_medications where patient_id = @p0 and medications_id <> @p0", pid)).ToString("yyyy-MM-dd"))
        Assert.Equal("Medication Reconciliation: Performed, provider 3", Transitions(pid))
        ' The new medication is on the allergy list: the clinical decisions say so.
        Dim alerts As Form = Application.OpenForms.OfType(Of Melralin.Solutions.swClinicalDecisions.ClinicalDecisionsViewer)().Single()
        alerts.Close()
    End Sub

    ''' <summary>
    ''' Both the chart's Sulfa allergy and the document's Penicillin G are moved into the new list.
    ''' The save keeps Sulfa active, stamps its update date, and adds Penicillin G with the
    ''' document's values.
    ''' </summary>
    <Fact>
    Public Sub MergeAllergiesKeepsAndAdds()
        Dim pid As Integer = NewPatientWithChart()
        Dim frm = Reconcile(Of MergeMedicationAllergiesCCDA)(pid, "btnMedAll")
        Dim current = Ctl(Of C1FlexGrid)(frm, "fgCurrent")
        Dim file = Ctl(Of C1FlexGrid)(frm, "fgFile")
        Assert.Equal({"Sulfa"}, Column(current, "medication"))
        ' Row 0 of the grid is its header, so rows 1 to Count - 1 are the data rows. Each row's
        ' cells are joined with "|", giving one string per row.
        Assert.Equal({"Penicillin G|Hives|Active|Moderate|7980"}, Enumerable.Range(1, file.Rows.Count - 1).Select(Function(r) String.Join("|", {"medication", "reaction", "status", "severity", "rxnorm"}.Select(Function(c) CStr(file(r, c))))))
        current.Row = 1
        Ctl(Of Button)(frm, "btnCurrentDown").PerformClick()
        file.Row = 1
        Ctl(Of Button)(frm, "btnFileDown").PerformClick()
        Assert.Equal({"Sulfa", "Penicillin G"}, Column(Ctl(Of C1FlexGrid)(frm, "fgNew"), "medication"))
        Ctl(Of Button)(frm, "swButtonSave").PerformClick()

        ' The kept allergy is still the row with id pid, and the save gives it an update date.
        Assert.Equal("Active", TestSupport.Scalar("select status from patient_medication_allergy where medication_allergy_id = @p0", pid))
        Assert.NotNull(TestSupport.Scalar("select update_dt from patient_medication_allergy where medication_allergy_id = @p0", pid))
        Assert.Equal("Hives|Active|Moderate|7980|2023-06-10", String.Join("|", {"reaction", "status", "severity", "rxnorm_id"}.Select(Function(c) CStr(TestSupport.Scalar("select " & c & " from patient_medication_allergy where patient_id = @p0 and medication = 'Penicillin G'", pid)))) & "|" & CDate(TestSupport.Scalar("select effective_dt from patient_medication_allergy where patient_id = @p0 and medication = 'Penicillin G'", pid)).ToString("yyyy-MM-dd"))
        Assert.Equal("Medication Reconciliation: Performed, provider 3", Transitions(pid))
    End Sub

    <Fact>
    Public Sub MergeProblemsAddsAndResolves()
        Dim pid As Integer = NewPatientWithChart()
        ' A second case and a visit booked ahead leave the current list as it is.
        TestSupport.Exec("insert into cases (case_id, patient_id, provider_id) values (@p0 + 1, @p0, 3)", pid)
        TestSupport.Exec("insert into visits (visit_id, patient_id, case_id, visit_date, visit_type_id) values (@p0 + 1, @p0, @p0, @p1, 1)", pid, Today.AddDays(10))
        Dim frm = Reconcile(Of MergeProblemsCCDA)(pid, "btnProblems")
        Dim current = Ctl(Of C1FlexGrid)(frm, "fgCurrent")
        Dim file = Ctl(Of C1FlexGrid)(frm, "fgFile")
        ' The form's title is the patient's name followed by "Diagnostics".
        Assert.Equal("Ann Sample Diagnostics", frm.Text)
        Assert.Equal({"Low back pain"}, Column(current, "description"))
        ' The SNOMED code of the document is mapped to its ICD9 code.
        Assert.Equal({"401.9|Essential hypertension|59621000|Active"}, Enumerable.Range(1, file.Rows.Count - 1).Select(Function(r) String.Join("|", {"code", "description", "snomed_ct_id", "status"}.Select(Function(c) CStr(file(r, c))))))
        file.Row = 1
        Ctl(Of Button)(frm, "btnFileDown").PerformClick()
        Ctl(Of Button)(frm, "swButtonSave").PerformClick()

        ' The document's problem is saved on the chart visit under a diagnostic id other than 1.
        ' The chart's problem, which was not moved down, is deleted and gets a Resolved status row
        ' instead.
        Assert.Equal(59621000L, CLng(TestSupport.Scalar("select snomed_ct_id from phys_exam_diagnosis where visit_id = @p0 and diagnostic_id <> 1", pid)))
        Assert.Equal(0, CInt(TestSupport.Scalar("select count(*) from phys_exam_diagnosis where visit_id = @p0 and diagnostic_id = 1", pid)))
        Assert.Equal("Resolved", TestSupport.Scalar("select status from phys_exam_diagnosis_status where visit_id = @p0 and diagnostic_id = 1", pid))
        ' Saving the problem merge records a transition row with the same "Medication
        ' Reconciliation" type as the medication merge.
        Assert.Equal("Medication Reconciliation: Performed, provider 3", Transitions(pid))
    End Sub

    ''' <summary>
    ''' Diagnostic 10 carries the same SNOMED concept as the document's problem. After the document
    ''' row is moved down and saved, row 10 is kept and gets no status row.
    ''' </summary>
    <Fact>
    Public Sub MergeProblemsKeepsAProblemLeftInBothLists()
        Dim pid As Integer = NewPatientWithChart()
        TestSupport.Exec("insert into phys_exam_diagnosis (visit_id, diagnostic_id, sequence_no, snomed_ct_id, onset_dt, row_version) values (@p0, 10, 2, 59621000, '2024-02-01', 1)", pid)
        Dim frm = Reconcile(Of MergeProblemsCCDA)(pid, "btnProblems")
        Ctl(Of C1FlexGrid)(frm, "fgFile").Row = 1
        Ctl(Of Button)(frm, "btnFileDown").PerformClick()
        Ctl(Of Button)(frm, "swButtonSave").PerformClick()

        Assert.Equal(1, CInt(TestSupport.Scalar("select count(*) from phys_exam_diagnosis where visit_id = @p0 and diagnostic_id = 10", pid)))
        Assert.Equal(0, CInt(TestSupport.Scalar("select count(*) from phys_exam_diagnosis_status where diagnostic_id = 10 and visit_id = @p0", pid)))
    End Sub

    <Fact>
    Public Sub ClosingWithoutSavingRecordsNotPerformed()
        Dim pid As Integer = NewPatientWithChart()
        ' Closing the merge form unsaved still writes a transition row, with the status Not
        ' Performed. The medication stays Active.
        Reconcile(Of MergeMedicationsCCDA)(pid, "btnMed").Close()
        Assert.Equal("Medication Reconciliation: Not Performed, provider 3", Transitions(pid))
        Assert.Equal("Active", TestSupport.Scalar("select status from patient_medications where medications_id = @p0", pid))
    End Sub

    <Fact>
    Public Sub AmendmentNeedsSourceAndEmployee()
        Dim pid As Integer = NewPatientWithChart()
        Using frm As New PatientAmendmentsEdit(0, pid)
            frm.Show()
            Dim messages = TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(frm, "swButtonSave").PerformClick())
            ' Both missing fields are reported in a single dialog, on two lines, and no amendment
            ' row is written.
            Assert.Equal({"Please enter a value for the Source field." & vbCrLf & "Please enter a value for the Accepted/Denied By field."}, messages)
        End Using
        Assert.Equal(0, CInt(TestSupport.Scalar("select count(*) from amendments where patient_id = @p0", pid)))
    End Sub

    <Fact>
    Public Sub OnlyACcdaIsReconciledAndMovingNeedsARow()
        Dim pid As Integer = NewPatientWithChart()
        Incorporate(pid)
        Using frm As New ViewIncorporatedFiles()
            frm.Show()
            Ctl(Of C1FlexGrid)(frm, "fgIncorporated").Row = 2
            ' Row 2 is the CCR, and btnRecon refuses any file that is not a CCDA.
            Assert.Equal({"File is not a CCDA."}, TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(frm, "btnRecon").PerformClick()))
        End Using
        Using frm As New MergeProblemsCCDA(Ccda)
            frm.Show()
            ' The merge form is built directly from the CCDA text. Pressing btnUp with no row
            ' picked only shows the message.
            Assert.Equal({"Select a row efore proceeding."}, TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(frm, "btnUp").PerformClick()))
        End Using
    End Sub

End Class
