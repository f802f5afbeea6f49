Imports C1.Win.C1FlexGrid
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patientactivities

''' <summary>The medication screens: medications, prescriptions, administered medications, external meds, alerts, MedlinePlus.</summary>
Public Class MedicationsTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so TestSupport.StartDatabase runs
    ''' before each one. Each test creates its own patient and queries only that patient's rows, so
    ''' rows left by earlier tests do not affect it.
    ''' </summary>
    Public Sub New()
        TestSupport.StartDatabase()
    End Sub

    ''' <summary>
    ''' Inserts one row into whichever medications table is named and returns its key. The rxcui,
    ''' dose, form, route, frequency and effective date are fixed, so only the name, the status and
    ''' an optional closed date vary. The fixed rxcui 197805 is the value the MedlinePlus test later
    ''' expects to find in the requested address.
    ''' </summary>
    Private Shared Function AddMed(table As String, patientId As Integer, medication As String, status As String, Optional closed As Object = Nothing) As Integer
        ' The key is the table's current maximum plus one, and ISNULL covers an empty table. For
        ' example, a maximum of 41 gives 42, and no rows gives 0 + 1 = 1. The table name is
        ' concatenated because SQL cannot take an identifier as a parameter.
        Dim key As Integer = CInt(Scalar("SELECT ISNULL(MAX(medications_id), 0) + 1 FROM dbo." & table))
        ' @p0 through @p4 take the trailing arguments in order: key, patientId, medication,
        ' closed, status.
        Exec("INSERT INTO dbo." & table & " (medications_id, patient_id, rxcui, medication, dose, form, route, frequency, effective_dt, closed_dt, status) " &
             "VALUES (@p0, @p1, '197805', @p2, '400 mg', 'Tablet', 'Oral', 'daily', '2024-03-01', @p3, @p4)", key, patientId, medication, closed, status)
        Return key
    End Function

    ''' <summary>
    ''' Flattens a control tree depth-first. Each control comes before its own descendants. The
    ''' file-import test uses it to search every nested control of the open-file dialog, not just
    ''' its direct children.
    ''' </summary>
    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        ' {x}.Concat(...) puts the child ahead of its subtree. A control with no children
        ' contributes only itself, which ends the recursion.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function
    <Fact>
    Public Sub ListsMedicationsWithAndWithoutStopped()
        Dim pid As Integer = NewPatient()
        AddMed("patient_medications", pid, "Ibuprofen 400 MG Oral Tablet", "Active")
        AddMed("patient_medications", pid, "Aspirin 81 MG", "InActive", "2023-06-01")
        AddMed("patient_medications", pid, "No Known Medications", "Active")
        Dim frm As New ActiveMedication()
        frm.Show()
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(frm, "fgActiveMedication")
        ' With cbIncludeStopped unchecked, only the active real medication is listed. Both the
        ' stopped row and the placeholder are left out.
        Assert.Equal({"Ibuprofen 400 MG Oral Tablet"}, Column(grid, "medication"))
        ' The first data row has an image in column 0. The MedlinePlus test later clicks this
        ' column.
        Assert.NotNull(grid.GetCellImage(1, 0))
        ' Opening the list changes the placeholder's stored status to InActive. That is why it
        ' stays hidden along with the stopped row.
        Assert.Equal("InActive", Scalar("SELECT status FROM dbo.patient_medications WHERE patient_id = @p0 AND medication = 'No Known Medications'", pid))
        Ctl(Of CheckBox)(frm, "cbIncludeStopped").Checked = True
        ' Rows.Count includes the single header row, so subtracting one gives the number of data
        ' rows. All 3 seeded rows, placeholder included, appear once stopped rows are shown.
        Assert.Equal(3, grid.Rows.Count - 1)
        frm.Close()
    End Sub

    <Fact>
    Public Sub AddsRxNormMedicationAndShowsAlert()
        Dim pid As Integer = NewPatient()
        ' Seeds an active allergy with rxcui 312940. Saving the new medication below gives it the
        ' same rxcui, and that match is what raises the alert checked at the end.
        Exec("INSERT INTO dbo.patient_medication_allergy (medication_allergy_id, patient_id, medication, rxcui, status) VALUES ((SELECT ISNULL(MAX(medication_allergy_id), 0) + 1 FROM dbo.patient_medication_allergy), @p0, 'Sertraline', '312940', 'Active')", pid)
        ' A practice medication under the RxNorm display name leaves the RxNorm choice as it is.
        Exec("INSERT INTO dbo.medications (medications_id, medication, dose, status) VALUES ((SELECT ISNULL(MAX(medications_id), 0) + 1 FROM dbo.medications), 'sertraline (Oral Pill)', '25 mg', 'Active')")
        Dim list As New ActiveMedication()
        list.Show()
        Ctl(Of Button)(list, "pbNew").PerformClick()
        Dim edit As ActiveMedicationEdit = Opened(Of ActiveMedicationEdit)()
        ' Choosing the practice medication by its display name fills the edit form's fields.
        Ctl(Of ComboBox)(edit, "cmbMedication").SelectedItem = "sertraline (Oral Pill)"
        ' The dose comes out as 50 mg, not the 25 mg stored on the practice row in
        ' dbo.medications.
        Assert.Equal("50 mg", Ctl(Of TextBox)(edit, "txtDose").Text)
        Click(edit, "swButtonSave")
        ' The saved patient medication carries rxcui 312940, the same one as the seeded allergy.
        Assert.Equal("312940", Scalar("SELECT rxcui FROM dbo.patient_medications WHERE patient_id = @p0 AND medication = 'sertraline (Oral Pill)' AND status = 'Active'", pid))
        Assert.Equal({"sertraline (Oral Pill)"}, Column(Ctl(Of C1FlexGrid)(list, "fgActiveMedication"), "medication"))
        ' Remove is enabled once the grid holds a row.
        Assert.True(Ctl(Of Button)(list, "pbRemove").Enabled)
        ' The clinical decisions viewer is opened by the save, not by the test, so the test finds
        ' it among the open forms and closes it itself.
        Dim alerts As swClinicalDecisions.ClinicalDecisionsViewer = Opened(Of swClinicalDecisions.ClinicalDecisionsViewer)()
        Assert.Contains("An active medication is on the patient's active allergy list.", alerts.lstAlerts.Items.Cast(Of String)())
        alerts.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub EditSetsInactiveWithStopDate()
        Dim pid As Integer = NewPatient()
        Dim medId As Integer = AddMed("patient_medications", pid, "Ibuprofen 400 MG Oral Tablet", "Active")
        ' Gives the row strength values before it is edited. AddMed leaves these columns unset.
        Exec("UPDATE dbo.patient_medications SET strength_value = '400', strength_unit = 'mg' WHERE medications_id = @p0", medId)
        Dim list As New ActiveMedication()
        list.Show()
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(list, "fgActiveMedication")
        ' Row 1 is the first data row below the header. Edit acts on the selected row.
        grid.Row = 1
        Ctl(Of Button)(list, "pbEdit").PerformClick()
        Dim edit As ActiveMedicationEdit = Opened(Of ActiveMedicationEdit)()
        Ctl(Of ComboBox)(edit, "cmbStatus").Text = "InActive"
        Click(edit, "swButtonSave")
        ' Only the status changes; the medication name is saved unchanged.
        Assert.Equal("InActive|Ibuprofen 400 MG Oral Tablet", Scalar("SELECT status + '|' + medication FROM dbo.patient_medications WHERE medications_id = @p0", medId))
        ' Setting the status to InActive stores today's date as closed_dt.
        Assert.Equal(Today, CDate(Scalar("SELECT closed_dt FROM dbo.patient_medications WHERE medications_id = @p0", medId)))
        ' The same grid object is refreshed after the save. The now-stopped row disappears because
        ' stopped rows are hidden by default.
        Assert.Equal(0, grid.Rows.Count - 1)
        list.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksTwiceThenRemoves()
        Dim pid As Integer = NewPatient()
        AddMed("patient_medications", pid, "Ibuprofen 400 MG Oral Tablet", "Active")
        Dim list As New ActiveMedication()
        list.Show()
        Ctl(Of C1FlexGrid)(list, "fgActiveMedication").Row = 1
        ' Yes is the answer given to the dialogs raised by the click, and their texts are
        ' returned. The test only requires that the delete warning is one of them.
        Dim texts As List(Of String) = AnswerDialogs(Sub() Ctl(Of Button)(list, "pbRemove").PerformClick(), DialogResult.Yes)
        Assert.Contains("Are you sure you wish to delete the selected medication?  This will remove the medication from the system.", texts)
        ' The row is deleted from the table, not just marked inactive.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_medications WHERE patient_id = @p0", pid)))
        list.Close()
    End Sub

    <Fact>
    Public Sub ListsPrescriptions()
        Dim pid As Integer = NewPatient()
        Exec("INSERT INTO dbo.patient_prescriptions (patient_id, medication, dose, status, created_dt, effective_dt, completion_action, patient_notes) VALUES (@p0, 'Lisinopril 10 MG Oral Tablet', '10 mg', 'Active', '2024-05-02 09:30', '2024-05-02', 'Printed', 'with food')", pid)
        Dim frm As New ActivePrescription()
        frm.Show()
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(frm, "fgActiveMedication")
        Assert.Equal(1, grid.Rows.Count - 1)
        ' StartsWith allows further text after the name in the same cell.
        Assert.StartsWith("Lisinopril 10 MG Oral Tablet", CStr(grid(1, "medication")))
        ' The completion action "Printed" appears in the text of the effective_dt column.
        Assert.Contains("Printed", CStr(grid(1, "effective_dt")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AdministeredListAddEditDelete()
        Dim pid As Integer = NewPatient()
        AddMed("patient_meds_administered", pid, "Ketorolac 30 MG Injection", "Active")
        Dim frm As New MedicationsAdministered()
        frm.Show()
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(frm, "fgActiveMedication")
        ' Column 2, addressed by index, holds the medication name in this grid.
        Assert.Equal({"Ketorolac 30 MG Injection"}, Column(grid, 2))

        Ctl(Of Button)(frm, "pbNew").PerformClick()
        Dim edit As ActiveMedicationEdit = Opened(Of ActiveMedicationEdit)()
        ' Cyclobenzaprine is not seeded by this test, so it comes from the medication list already
        ' in the database. Choosing it fills the frequency field.
        Ctl(Of ComboBox)(edit, "cmbMedication").SelectedItem = "Cyclobenzaprine 10 MG Oral Tablet"
        Assert.Equal("at bedtime", Ctl(Of TextBox)(edit, "txtFrequency").Text)
        Click(edit, "swButtonSave")
        ' The new administered medication is added to the grid next to the seeded one.
        Assert.Equal(2, grid.Rows.Count - 1)

        ' Finds the Ketorolac row by its position in column 2 and adds 1 to skip the header. The
        ' order of the two rows is therefore never assumed.
        grid.Row = Column(grid, 2).IndexOf("Ketorolac 30 MG Injection") + 1
        Ctl(Of Button)(frm, "pbEdit").PerformClick()
        edit = Opened(Of ActiveMedicationEdit)()
        Ctl(Of TextBox)(edit, "txtDose").Text = "60 mg"
        Click(edit, "swButtonSave")
        ' The edit changes the existing row rather than adding a new one, so exactly one row has
        ' the new dose.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_meds_administered WHERE patient_id = @p0 AND dose = '60 mg'", pid)))

        ' Row 1 is deleted whichever medication it holds, which leaves one of the two.
        grid.Row = 1
        AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbRemove").PerformClick(), DialogResult.Yes)
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_meds_administered WHERE patient_id = @p0", pid)))
        ' Administered medications are kept apart from patient_medications: none of these steps
        ' wrote to that table.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_medications WHERE patient_id = @p0", pid)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ImportsExternalMedsAndSavesChosen()
        Dim pid As Integer = NewPatient()
        ' The file name includes the patient id, so each test run writes its own file.
        Dim file As String = Path.Combine(Path.GetTempPath(), "medlist-" & pid & ".xml")
        ' The file has three entries: a complete one, one whose elements are all present but
        ' empty, and one with only a brand name. The last entry is what triggers the read-error
        ' message below.
        IO.File.WriteAllText(file, "<medList>" &
            "<medication><rxNorm>314076</rxNorm><brandName>Lisinopril 10 MG</brandName><dose>10 mg</dose><form>Tablet</form><route>Oral</route><frequency>daily</frequency><dateStarted>2024-01-05</dateStarted><dateStopped></dateStopped></medication>" &
            "<medication><rxNorm></rxNorm><brandName>Vitamin D</brandName><dose></dose><form></form><route></route><frequency></frequency><dateStarted></dateStarted><dateStopped></dateStopped></medication>" &
            "<medication><brandName>Broken entry</brandName></medication></medList>")
        Dim frm As New MedicationRecon()
        frm.Show()
        Dim texts As List(Of String) = AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbImportMedList").PerformClick(), DialogResult.OK,
            Sub(dlg)
                ' Mono's file dialog: type the name into its "File name" box and press Open.
                AllControls(dlg).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = file
                ' The dialog's AcceptButton is pressed after the name is typed, which accepts the
                ' chosen file.
                CType(dlg.AcceptButton, Button).PerformClick()
            End Sub)
        ' The read error is reported, but the entries read before it are kept.
        Assert.Contains("Error reading file. Some entries may not have loaded properly.", texts)
        Dim external As C1FlexGrid = Ctl(Of C1FlexGrid)(frm, "fgExternalMedication")
        ' Column 4 holds brand names. The entry with all-empty elements loads, while the one that
        ' is missing elements does not.
        Assert.Equal({"Lisinopril 10 MG", "Vitamin D"}, Column(external, 4))
        ' Selects Lisinopril as the only row to add before pbAdd is clicked.
        external.RowSel = 1
        Ctl(Of Button)(frm, "pbAdd").PerformClick()
        Click(frm, "swButtonSave")
        ' The rxNorm value of the imported entry becomes the saved rxcui, and the brand name
        ' becomes the medication.
        Assert.Equal("314076", Scalar("SELECT rxcui FROM dbo.patient_medications WHERE patient_id = @p0 AND medication = 'Lisinopril 10 MG' AND status = 'Active'", pid))
        ' Only the added entry is saved. Vitamin D stays in the external grid.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_medications WHERE patient_id = @p0", pid)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub InfoIconOpensMedlinePlusForTheDrug()
        Dim pid As Integer = NewPatient()
        AddMed("patient_medications", pid, "Ibuprofen 400 MG Oral Tablet", "Active")
        Dim list As New ActiveMedication()
        list.Show()
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(list, "fgActiveMedication")
        grid.Row = 1
        ' The mouse over the info column (column 0), then a click.
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' OnMouseMove and OnClick are protected members of Control, so they are invoked through
        ' reflection with the NonPublic and Instance flags. The move, at point (5, 5), comes first
        ' so the click follows a pointer position inside the grid.
        GetType(Control).GetMethod("OnMouseMove", flags).Invoke(grid, {New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
        GetType(Control).GetMethod("OnClick", flags).Invoke(grid, {EventArgs.Empty})
        ' Last picks the most recently opened form with this title if more than one is open.
        Dim page As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Text = "MedlinePlus")
        ' The MedlinePlus Connect page (or, without the service running, the address that was asked for).
        Dim text As String = Ctl(Of Control)(page, "wB").Text
        Assert.Contains("2.16.840.1.113883.6.88", text)
        ' 197805 is the fixed rxcui that AddMed gives the row clicked above.
        Assert.Contains("197805", text)
        page.Close()
        list.Close()
    End Sub

    <Fact>
    Public Sub SaveWithoutMedicationIsRefusedAndEditNeedsRow()
        Dim pid As Integer = NewPatient()
        Dim list As New ActiveMedication()
        list.Show()
        ' With no rows in the grid, Edit only shows this message.
        Assert.Equal({"Please choose a row before pressing Edit"}, AnswerDialogs(Sub() Ctl(Of Button)(list, "pbEdit").PerformClick()))
        Ctl(Of Button)(list, "pbNew").PerformClick()
        Dim edit As ActiveMedicationEdit = Opened(Of ActiveMedicationEdit)()
        Dim texts As List(Of String) = AnswerDialogs(Sub() Click(edit, "swButtonSave"))
        ' The texts are joined so the check passes wherever the message falls among the dialog
        ' texts.
        Assert.Contains("Please enter a value for the Medication field.", String.Join(vbLf, texts))
        ' The refused save writes nothing.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_medications WHERE patient_id = @p0", pid)))
        edit.Close()
        list.Close()
    End Sub

End Class
