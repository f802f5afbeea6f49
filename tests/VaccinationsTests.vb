Imports System.Reflection
Imports melralin.solutions.chirowrite.patientactivities
Imports melralin.solutions.globals

Public Class VaccinationsTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so StartDatabase runs before every
    ''' test, not once per class.
    ''' </summary>
    Public Sub New()
        TestSupport.StartDatabase()
    End Sub

    ''' <summary>A vaccination row as the edit form would leave it (Tdap, IM, left deltoid, office 1).</summary>
    Private Shared Function AddVaccination(patientId As Integer, status As String) As Integer
        ' The next free id is the highest existing id plus one, with ISNULL giving 1 on an empty
        ' table. For example, with ids 3 and 7 present, the new row gets 8.
        Dim id As Integer = CInt(Scalar("SELECT ISNULL(MAX(vaccination_id), 0) + 1 FROM dbo.patient_vaccinations"))
        ' The stored codes IM and LD are the same values the list grid later shows in its route
        ' and site columns. vaccine_id 2 is the row the grid shows as Tdap.
        Exec("INSERT INTO dbo.patient_vaccinations (vaccination_id, patient_id, vaccine_id, injection_amount, injection_units, vaccination_lot, injection_route, injection_site, injection_route_text, injection_site_text, start_dt, historical_record, completion_status, office_id) " &
             "VALUES (@p0, @p1, 2, '0.5', 'millileters', 'LOT7', 'IM', 'LD', 1, 1, '2024-03-05', 'N', @p2, 1)", id, patientId, status)
        ' The id is returned so that a test can later query or reopen this exact row by
        ' vaccination_id.
        Return id
    End Function

    ''' <summary>Fills what a save needs: vaccination, route, site, office and completion status.</summary>
    Private Shared Sub FillRequired(frm As Form, status As String)
        Pick(Ctl(Of ComboBox)(frm, "cmbVaccinations"), "Tdap")
        Pick(Ctl(Of ComboBox)(frm, "cmbRoute"), "Intramuscular")
        Pick(Ctl(Of ComboBox)(frm, "cmbSite"), "Left deltoid")
        ' The office and completion-status lists are picked only after switching to the second tab
        ' page, in the same order the user reaches them.
        ShowPage(frm, 1)
        Pick(Ctl(Of ComboBox)(frm, "cmbOffice"), "Main Street Office")
        Pick(Ctl(Of ComboBox)(frm, "cmbCompletionStatus"), status)
    End Sub

    ''' <summary>Brings a tab page to the front, as the user does before using its fields.</summary>
    Private Shared Sub ShowPage(frm As Form, index As Integer)
        Ctl(Of TabControl)(frm, "TabControl1").SelectedIndex = index
    End Sub

    Private Shared Function Save(frm As Form) As List(Of String)
        ' The click runs inside AnswerDialogs, which returns the text of each dialog it answered.
        ' An empty list therefore means the save raised no message.
        Return AnswerDialogs(Sub() Ctl(Of Button)(frm, "swButtonSave").PerformClick())
    End Function

    <Fact>
    Public Sub ListShowsThePatientsVaccinations()
        Dim pid As Integer = NewPatient()
        AddVaccination(pid, "Complete")
        ' A row for a different patient id is added so the grid count below shows the list filters
        ' by patient.
        AddVaccination(pid + 1000, "Complete")
        Dim list As New PatientVaccinations(pid)
        list.Show()
        Dim grid = Ctl(Of C1.Win.C1FlexGrid.C1FlexGrid)(list, "fgVaccinations")
        ' Two rows means the header row plus the one row for this patient. Data rows start at
        ' index 1.
        Assert.Equal(2, grid.Rows.Count)
        ' Columns 2, 5 and 6 hold vaccine, route and site. Status is read by column name.
        Assert.Equal("Tdap", grid(1, 2))
        Assert.Equal("IM", grid(1, 5))
        Assert.Equal("LD", grid(1, 6))
        Assert.Equal("Complete", grid(1, "status"))
        list.Close()
    End Sub

    <Fact>
    Public Sub NewVaccinationSavesBoundFieldsAndLooksUpRouteAndSiteCodes()
        Dim pid As Integer = NewPatient()
        Dim list As New PatientVaccinations(pid)
        list.Show()
        Ctl(Of Button)(list, "pbNew").PerformClick()
        Dim frm As Form = Opened(Of PatientVaccinationsEdit)()
        ' The form title is how add mode is told apart from edit mode.
        Assert.Equal("Add New Vaccination", frm.Text)
        FillRequired(frm, "Complete")
        Ctl(Of TextBox)(frm, "txtAmount").Text = "0.5"
        Ctl(Of TextBox)(frm, "txtLot").Text = "A17"
        Assert.Empty(Save(frm))

        ' The form showed "Intramuscular" and "Left deltoid", but the table stores the looked-up
        ' codes IM and LD.
        Assert.Equal("IM", Scalar("SELECT injection_route FROM dbo.patient_vaccinations WHERE patient_id = @p0", pid))
        Assert.Equal("LD", Scalar("SELECT injection_site FROM dbo.patient_vaccinations WHERE patient_id = @p0", pid))
        ' The units value was never entered, yet the row holds it. Picking "Main Street Office"
        ' stores office_id 1.
        Assert.Equal("A17|0.5|millileters|1|Complete", Scalar("SELECT vaccination_lot + '|' + injection_amount + '|' + injection_units + '|' + CAST(office_id AS varchar(10)) + '|' + completion_status FROM dbo.patient_vaccinations WHERE patient_id = @p0", pid))
        ' The start date was left untouched, so it takes today's date.
        Assert.Equal(Today, CDate(Scalar("SELECT start_dt FROM dbo.patient_vaccinations WHERE patient_id = @p0", pid)).Date)
        ' These fixed order values are written on a new row without any input from the form.
        Assert.Equal("RE|IZ-000000^NDA|NIST MPI|NIST-AA-1|1", Scalar("SELECT order_control + '|' + filler_order_number + '|' + assigning_authority + '|' + ordering_pr_authority + '|' + vaccine_type FROM dbo.patient_vaccinations WHERE patient_id = @p0", pid))
        Dim grid = Ctl(Of C1.Win.C1FlexGrid.C1FlexGrid)(list, "fgVaccinations")
        ' The open list shows the new row after the save, without being reopened.
        Assert.Equal(2, grid.Rows.Count)
        Assert.Equal("Tdap", grid(1, 2))
        list.Close()
    End Sub

    <Fact>
    Public Sub EditChangesTheChosenVaccination()
        Dim pid As Integer = NewPatient()
        Dim vid As Integer = AddVaccination(pid, "Complete")
        Dim list As New PatientVaccinations(pid)
        list.Show()
        ' The selected grid row decides which vaccination the Edit button opens.
        Ctl(Of C1.Win.C1FlexGrid.C1FlexGrid)(list, "fgVaccinations").Row = 1
        Ctl(Of Button)(list, "pbEdit").PerformClick()
        Dim frm As Form = Opened(Of PatientVaccinationsEdit)()
        Assert.Equal("Edit Existing Vaccination", frm.Text)
        Assert.Equal("LOT7", Ctl(Of TextBox)(frm, "txtLot").Text)
        Ctl(Of TextBox)(frm, "txtAmount").Text = "1.0"
        Assert.Empty(Save(frm))

        Assert.Equal("1.0", Scalar("SELECT injection_amount FROM dbo.patient_vaccinations WHERE vaccination_id = @p0", vid))
        ' Column 3 of the list is the amount, and it shows the edited value once the save returns.
        Assert.Equal("1.0", Ctl(Of C1.Win.C1FlexGrid.C1FlexGrid)(list, "fgVaccinations")(1, 3))
        list.Close()
    End Sub

    <Fact>
    Public Sub PublicationsGivenAreSavedAndRemoved()
        Dim pid As Integer = NewPatient()
        swglobals.gnCurrentPatientId = pid
        ' A vaccination id of 0 opens the form for a new record. The later Save inserts a row.
        Dim frm As New PatientVaccinationsEdit(pid, 0)
        frm.Show()
        FillRequired(frm, "Complete")
        Dim vaccine = Ctl(Of ComboBox)(frm, "cmbVaccinations")
        ' The click is raised before the vaccine is picked. The quadrivalent choice then puts one
        ' Influenza row in the publications grid.
        Raise(vaccine, "OnClick", EventArgs.Empty)
        Pick(vaccine, "Influenza, injectable, quadrivalent")
        ShowPage(frm, 2)
        Dim grid = Ctl(Of C1.Win.C1FlexGrid.C1FlexGrid)(frm, "fgPublicationPresented")
        Assert.Equal(2, grid.Rows.Count)
        Assert.Equal("Influenza", grid(1, "description_cvx"))
        ' Typing this value into the description cell makes the grid fill date_published, which
        ' the next line checks.
        EditCell(grid, 1, "description", "253088698300012711150815")
        Assert.Equal(New Date(2015, 8, 15).ToShortDateString(), grid(1, "date_published"))
        EditCell(grid, 1, "date_presented", Today.ToShortDateString())
        Assert.Empty(Save(frm))

        Dim vid As Object = Scalar("SELECT vaccination_id FROM dbo.patient_vaccinations WHERE patient_id = @p0", pid)
        ' The saved publication row keeps the group name, barcode id 1 and cvx 88.
        Assert.Equal("Influenza|1|88", Scalar("SELECT vaccine_group_name + '|' + CAST(vis_barcodes_id AS varchar(10)) + '|' + CAST(uncertain_formulation_cvx AS varchar(10)) FROM dbo.publication_presented WHERE vaccination_id = @p0", vid))
        Assert.Equal(Today, CDate(Scalar("SELECT date_presented FROM dbo.publication_presented WHERE vaccination_id = @p0", vid)))

        frm = New PatientVaccinationsEdit(pid, CInt(vid))
        frm.Show()
        grid = Ctl(Of C1.Win.C1FlexGrid.C1FlexGrid)(frm, "fgPublicationPresented")
        ' Reopening with the saved id loads the one stored publication again.
        Assert.Equal(2, grid.Rows.Count)
        ShowPage(frm, 2)
        grid.Row = 1
        ' The database count is checked without calling Save, so removing a publication deletes it
        ' at once.
        Ctl(Of Button)(frm, "btnRemovePublication").PerformClick()
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal(0, Scalar("SELECT COUNT(*) FROM dbo.publication_presented WHERE vaccination_id = @p0", vid))
        frm.Close()
    End Sub

    <Fact>
    Public Sub MarkedWordIsSavedAndMistakeRecordIsFlagged()
        Dim pid As Integer = NewPatient()
        swglobals.gnCurrentPatientId = pid
        Dim vid As Integer = AddVaccination(pid, "Mistake")
        Dim frm As New PatientVaccinationsEdit(pid, vid)
        frm.Show()
        ' A completion status of "Mistake" turns the lot label red when the record loads.
        Assert.Equal(Drawing.Color.Red, Ctl(Of Label)(frm, "lblLot").ForeColor)

        ' The selection covers the first three characters of "LOT7", so the marked word is "LOT".
        Ctl(Of TextBox)(frm, "txtLot").Select(0, 3)
        Dim mark = Ctl(Of Button)(frm, "btnMark")
        Raise(mark, "OnMouseEnter", EventArgs.Empty)
        ' The confirmation prompt is answered Yes.
        Dim asked = AnswerDialogs(Sub() mark.PerformClick(), DialogResult.Yes)
        Assert.Equal({"Mark LOT as error?"}, asked)
        ' Marking records the word but leaves the text box unchanged.
        Assert.Equal("LOT7", Ctl(Of TextBox)(frm, "txtLot").Text)
        Assert.Empty(Save(frm))
        ' The marked word is stored with the field's label text, "Lot:".
        Assert.Equal("LOT|Lot:", Scalar("SELECT word + '|' + field_name FROM dbo.mark_error_vaccination WHERE vaccination_id = @p0", vid))

        frm = New PatientVaccinationsEdit(pid, vid)
        frm.Show()
        ' Reopening the record lists earlier marks in the errors grid.
        Assert.Equal("LOT", Ctl(Of C1.Win.C1FlexGrid.C1FlexGrid)(frm, "fgErrors")(1, "word"))
        ' With nothing selected in the lot box, Mark only asks the user to highlight a word.
        Assert.Equal({"Highlight the word you wish to mark as error."}, AnswerDialogs(Sub() Ctl(Of Button)(frm, "btnMark").PerformClick()))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DateFieldLocksUnlocksAndClears()
        Dim pid As Integer = NewPatient()
        Dim frm As New PatientVaccinationsEdit(pid, 0)
        frm.Show()
        Dim start = Ctl(Of TextBox)(frm, "dtpStart")
        ' The first click makes the start field read-only, and a second click makes it editable
        ' again.
        Ctl(Of Button)(frm, "SwButtonGeneric4").PerformClick()
        Assert.True(start.ReadOnly)
        Ctl(Of Button)(frm, "SwButtonGeneric4").PerformClick()
        Assert.False(start.ReadOnly)
        start.Text = #3/4/2024#.ToShortDateString()
        ' Entering a start date copies the same text into the end field.
        Assert.Equal(start.Text, Ctl(Of TextBox)(frm, "dtpEnd").Text)
        ' This button clears only the start field, so the end date survives. The saved row has a
        ' null start_dt and a non-null end_dt.
        Ctl(Of Button)(frm, "SwButtonGeneric11").PerformClick()
        Assert.Equal("", start.Text)
        FillRequired(frm, "Complete")
        Assert.Empty(Save(frm))
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM dbo.patient_vaccinations WHERE patient_id = @p0 AND start_dt IS NULL AND end_dt IS NOT NULL", pid))
    End Sub

    <Fact>
    Public Sub MissingFieldsStopTheSaveUnlessHistorical()
        Dim pid As Integer = NewPatient()
        Dim frm As New PatientVaccinationsEdit(pid, 0)
        frm.Show()
        Dim messages = Save(frm)
        ' All five missing fields are reported in one message, and no row is written.
        Assert.Equal(1, messages.Count)
        For Each field As String In {"Vaccination", "Injection Site", "Injection Route", "Office", "Completion Status"}
            Assert.Contains("Please enter a value for the " & field & " field.", messages(0))
        Next
        Assert.Equal(0, Scalar("SELECT COUNT(*) FROM dbo.patient_vaccinations WHERE patient_id = @p0", pid))

        ' With the historical box checked, the save succeeds without a route or site. The row is
        ' stored with an empty route and historical_record 'Y'.
        Ctl(Of CheckBox)(frm, "cbHistoricalRecord").Checked = True
        Pick(Ctl(Of ComboBox)(frm, "cmbVaccinations"), "MMR")
        ShowPage(frm, 1)
        Pick(Ctl(Of ComboBox)(frm, "cmbOffice"), "Main Street Office")
        Pick(Ctl(Of ComboBox)(frm, "cmbCompletionStatus"), "Complete")
        Assert.Empty(Save(frm))
        Assert.Equal("Y", Scalar("SELECT historical_record FROM dbo.patient_vaccinations WHERE patient_id = @p0 AND ISNULL(injection_route, '') = ''", pid))
    End Sub

    <Fact>
    Public Sub IncompletePublicationRowStopsTheSave()
        Dim pid As Integer = NewPatient()
        Dim frm As New PatientVaccinationsEdit(pid, 0)
        frm.Show()
        FillRequired(frm, "Complete")
        Dim vaccine = Ctl(Of ComboBox)(frm, "cmbVaccinations")
        ' Picking MMR after the click adds publication rows that are left empty. Those empty rows
        ' block the save with a single message, and nothing is inserted.
        Raise(vaccine, "OnClick", EventArgs.Empty)
        Pick(vaccine, "MMR")
        Assert.Equal({"Please make sure that all the fields in the publications tab have a value before proceeding."}, Save(frm))
        Assert.Equal(0, Scalar("SELECT COUNT(*) FROM dbo.patient_vaccinations WHERE patient_id = @p0", pid))
        frm.Close()
    End Sub

End Class
