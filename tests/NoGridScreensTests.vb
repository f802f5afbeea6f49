Imports melralin.solutions.chirowrite.patientactivities
Imports melralin.solutions.globals
Imports Melralin.Solutions.swWindowControls

''' <summary>The screens without grids: allergy, transition of care, communication, Physiotec, provider picker.</summary>
Public Class NoGridScreensTests

    ''' <summary>
    ''' Runs before every test, as in the other test classes.
    ''' </summary>
    Public Sub New()
        TestSupport.StartDatabase()
    End Sub

    <Fact>
    Public Sub AllergyAddedThenMadeInactive()
        Dim pid As Integer = NewPatient()
        ' A second argument of 0 opens the form for a new allergy; the save below inserts one.
        Dim frm As New PatientAllergyEdit(pid, 0, "")
        frm.Show()
        Ctl(Of swTextBox)(frm, "txtMedication").Text = "Penicillin"
        Ctl(Of swComboBox)(frm, "cmbReaction").Text = "Lip tingling"
        ' An empty list means the save raised no dialog at all.
        Assert.Empty(AnswerDialogs(Sub() Ctl(Of Button)(frm, "swButtonSave").PerformClick()))
        Dim id As Integer = CInt(Scalar("SELECT medication_allergy_id FROM dbo.patient_medication_allergy WHERE patient_id = @p0 AND medication = 'Penicillin' AND reaction = 'Lip tingling' AND status = 'Active' AND closed_dt IS NULL", pid))
        ' .Date drops any time of day so the value can be compared with Today.
        Assert.Equal(Today, CDate(Scalar("SELECT effective_dt FROM dbo.patient_medication_allergy WHERE medication_allergy_id = @p0", id)).Date)

        ' Reopens the saved allergy by id and reaction. The reaction combo shows the stored value.
        Dim edit As New PatientAllergyEdit(pid, id, "Lip tingling")
        edit.Show()
        Assert.Equal("Lip tingling", Ctl(Of swComboBox)(edit, "cmbReaction").Text)
        Pick(Ctl(Of swComboBox)(edit, "cmbStatus"), "InActive")
        ' Choosing InActive enables the date picker.
        Assert.True(Ctl(Of swDateTimePicker)(edit, "SwDateTimePicker1").Enabled)
        Assert.Empty(AnswerDialogs(Sub() Ctl(Of Button)(edit, "swButtonSave").PerformClick()))
        ' The inactivated allergy gets today's date as closed_dt.
        Assert.Equal(Today, CDate(Scalar("SELECT closed_dt FROM dbo.patient_medication_allergy WHERE medication_allergy_id = @p0 AND status = 'InActive'", id)).Date)
    End Sub

    <Fact>
    Public Sub AllergyWithoutMedicationIsNotSaved()
        Dim pid As Integer = NewPatient()
        Dim frm As New PatientAllergyEdit(pid, 0, "")
        frm.Show()
        Pick(Ctl(Of swComboBox)(frm, "cmbReaction"), "Hives")
        Dim texts As List(Of String) = AnswerDialogs(Sub() Ctl(Of Button)(frm, "swButtonSave").PerformClick())
        ' Picking a reaction is not enough: the only message is the one about the missing
        ' medication, and nothing is stored.
        Assert.Equal({"Please enter a value for the Medication field."}, texts)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_medication_allergy WHERE patient_id = @p0", pid)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TransitionOfCareAddedThenEdited()
        Dim pid As Integer = NewPatient()
        ' Passing 0 opens the form for a new transition of care.
        Dim frm As New TransitionsOfCareEdit(0)
        frm.Show()
        Pick(Ctl(Of swComboBox)(frm, "cmbStatus"), "Pending")
        Pick(Ctl(Of swComboBox)(frm, "cmbTransitionType"), "Referral")
        Pick(Ctl(Of swComboBox)(frm, "cmbProvider"), "Miller, Brian")
        Ctl(Of swCheckBox)(frm, "SwCheckBox7").Checked = True
        Assert.Empty(AnswerDialogs(Sub() Ctl(Of Button)(frm, "swButtonSave").PerformClick()))
        ' The checked SwCheckBox7 is stored as sent_electronic = 'Y'.
        Dim id As Integer = CInt(Scalar("SELECT transition_id FROM dbo.patient_transition_of_care WHERE patient_id = @p0 AND transition_status = 'Pending' AND transition_type = 'Referral' AND sent_electronic = 'Y'", pid))
        ' The provider picked by display name is stored as provider_id 2.
        Assert.Equal(2, Scalar("SELECT provider_id FROM dbo.patient_transition_of_care WHERE transition_id = @p0", id))

        Dim edit As New TransitionsOfCareEdit(id)
        edit.Show()
        Assert.Equal("Referral", Ctl(Of swComboBox)(edit, "cmbTransitionType").Text)
        Pick(Ctl(Of swComboBox)(edit, "cmbStatus"), "Performed")
        Ctl(Of swCheckBox)(edit, "SwCheckBox1").Checked = True
        Assert.Empty(AnswerDialogs(Sub() Ctl(Of Button)(edit, "swButtonSave").PerformClick()))
        ' Editing updates the same row. The checked SwCheckBox1 is stored as all_info_present =
        ' 'Y'.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_transition_of_care WHERE patient_id = @p0 AND transition_status = 'Performed' AND all_info_present = 'Y'", pid)))
    End Sub

    <Fact>
    Public Sub TransitionOfCareWithNothingPickedShowsAllThreeMessages()
        Dim pid As Integer = NewPatient()
        Dim frm As New TransitionsOfCareEdit(0)
        frm.Show()
        Dim texts As List(Of String) = AnswerDialogs(Sub() Ctl(Of Button)(frm, "swButtonSave").PerformClick())
        ' All three messages arrive in one dialog, joined by CrLf, in the order provider, status,
        ' type.
        Assert.Equal({"Please select a Provider." & vbCrLf & "Please select a Status." & vbCrLf & "Please select a Type."}, texts)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_transition_of_care WHERE patient_id = @p0", pid)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub LateCopyRequestIsRecordedAsFailedUnlessOverridden()
        Dim pid As Integer = NewPatient()
        Dim frm As New RecordCommunication(1, "", True)
        frm.Show()
        ' The warning appears while the date value is being changed, so the assignment itself is
        ' the action passed to AnswerDialogs.
        Dim texts As List(Of String) = AnswerDialogs(Sub() Ctl(Of swDateTimePicker)(frm, "dtpRequestDt").Value = Today.AddDays(-14))
        Assert.Equal({"The date selected for the request date falls outside the necessary 3 day requirement for meaningful use"}, texts)
        frm.Close()
        ' The communication is recorded when the form closes. Any 14 consecutive days contain
        ' exactly two weekends, so a request 14 days back counts as 10 business days on whatever
        ' weekday the test runs.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_communication WHERE patient_id = @p0 AND communication_type = 'COPY' AND success = 'N' AND business_days = 10", pid)))

        Dim again As New RecordCommunication(1, "", True)
        again.Show()
        AnswerDialogs(Sub() Ctl(Of swDateTimePicker)(again, "dtpRequestDt").Value = Today.AddDays(-14))
        Ctl(Of swCheckBox)(again, "cbOverride").Checked = True
        again.Close()
        ' With the override checked, the second record is stored as a success. Exactly one success
        ' row proves this.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_communication WHERE patient_id = @p0 AND success = 'Y'", pid)))
    End Sub

    <Fact>
    Public Sub SummaryOfTheGivenVisitIsRecorded()
        Dim pid As Integer = NewPatient()
        ' The first visit id is worked out up front because the second visit reuses it as visitId
        ' + 1.
        Dim visitId As Integer = CInt(Scalar("SELECT ISNULL(MAX(visit_id), 0) + 1 FROM dbo.visits"))
        Exec("INSERT INTO dbo.cases (case_id, patient_id, provider_id) SELECT ISNULL(MAX(case_id), 0) + 1, @p0, 1 FROM dbo.cases", pid)
        ' INSERT ... SELECT takes case_id from the case just created. The patient has only that
        ' one case, so exactly one visit row is inserted.
        Exec("INSERT INTO dbo.visits (visit_id, patient_id, case_id, visit_date) SELECT @p0, @p1, case_id, @p2 FROM dbo.cases WHERE patient_id = @p1", visitId, pid, Today.AddDays(-30))
        ' A second visit dated today, with no case, gives the visit combo a choice other than the
        ' one passed in.
        Exec("INSERT INTO dbo.visits (visit_id, patient_id, visit_date) VALUES (@p0, @p1, @p2)", visitId + 1, pid, Today)
        Dim frm As New RecordCommunication(2, Today.AddDays(-30).ToShortDateString, True)
        ' The warning appears while the form loads, because the date of the visit passed in is
        ' used as the request date.
        Dim texts As List(Of String) = AnswerDialogs(Sub() frm.Show())
        ' The visit's provider is at Stage 2.
        Assert.Equal({"The date selected for the request date falls outside the necessary 1 day requirement for meaningful use"}, texts)
        Assert.Equal(Today.AddDays(-30).ToShortDateString, Ctl(Of swComboBox)(frm, "cmbVisit").Text)
        ' The visit passed to the constructor is preselected, and the combo is disabled so it
        ' cannot be changed.
        Assert.False(Ctl(Of swComboBox)(frm, "cmbVisit").Enabled)
        frm.Close()
        ' The request date stored is the visit's date, and the record is marked unsuccessful.
        Assert.Equal(Today.AddDays(-30), CDate(Scalar("SELECT request_dt FROM dbo.patient_communication WHERE patient_id = @p0 AND communication_type = 'SUMM' AND success = 'N'", pid)))
    End Sub

    <Fact>
    Public Sub TimelyAccessRecordedUnlessDeclined()
        Dim pid As Integer = NewPatient()
        Dim frm As New RecordCommunication(3, "", True)
        frm.Show()
        ' Just opening and closing the form records one timely-access communication.
        frm.Close()
        Dim declined As New RecordCommunication(3, "", True)
        declined.Show()
        ' Checking rbOff before closing stops the second record from being written. The total
        ' count of 1 proves this.
        Ctl(Of swRadioButton)(declined, "rbOff").Checked = True
        declined.Close()
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_communication WHERE patient_id = @p0", pid)))
        ' The one row stored has type TIME, success Y and 0 business days.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_communication WHERE patient_id = @p0 AND communication_type = 'TIME' AND success = 'Y' AND business_days = 0", pid)))
    End Sub

    <Fact>
    Public Sub PhysiotecWindowOpens()
        Dim frm As New Physiotec()
        frm.Show()
        Assert.Equal("Physiotec", frm.Text)
        Ctl(Of Button)(frm, "swButtonClose").PerformClick()
        ' The close button disposes the form rather than just hiding it.
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub CaseProviderPicked()
        Dim pid As Integer = NewPatient()
        Dim providerId As Integer = CInt(Scalar("SELECT ISNULL(MAX(provider_id), 0) + 1 FROM dbo.providers"))
        Exec("INSERT INTO dbo.providers (provider_id, first_name, last_name) VALUES (@p0, 'Ada', 'Lovell')", providerId)
        Exec("INSERT INTO dbo.providers (provider_id, first_name, last_name) VALUES (@p0, 'Ben', 'Marsh')", providerId + 1)
        Dim caseId As Integer = CInt(Scalar("SELECT ISNULL(MAX(case_id), 0) + 1 FROM dbo.cases"))
        ' Three cases but only two providers: the first provider has two cases.
        Exec("INSERT INTO dbo.cases (case_id, patient_id, provider_id) VALUES (@p0, @p1, @p2)", caseId, pid, providerId)
        Exec("INSERT INTO dbo.cases (case_id, patient_id, provider_id) VALUES (@p0, @p1, @p2)", caseId + 1, pid, providerId + 1)
        Exec("INSERT INTO dbo.cases (case_id, patient_id, provider_id) VALUES (@p0, @p1, @p2)", caseId + 2, pid, providerId)
        Dim frm As New SelectProvider(pid, 0)
        frm.Show()
        ' Each provider appears once even though the first has two cases. The names are sorted
        ' because the combo's own order is not checked.
        Assert.Equal({"Lovell, Ada", "Marsh, Ben"}, Ctl(Of swComboBox)(frm, "cmbProviders").Items.Cast(Of Object)().Select(Function(i) i.ToString()).OrderBy(Function(s) s).ToArray())
        ' FindStringExact picks the entry by its display text.
        Ctl(Of swComboBox)(frm, "cmbProviders").SelectedIndex = Ctl(Of swComboBox)(frm, "cmbProviders").FindStringExact("Marsh, Ben")
        Ctl(Of Button)(frm, "btnSelect").PerformClick()
        ' The chosen id and names can still be read after the form has been disposed by Select.
        Assert.Equal(providerId + 1, frm.selectedProviderId)
        Assert.Equal("Ben", frm.selectedProviderFirstName)
        Assert.Equal("Marsh", frm.selectedProviderLastName)
        Assert.True(frm.IsDisposed)
        ' A patient with no cases gets an empty list, and Select then picks nobody.
        Using empty As New SelectProvider(NewPatient(), 0)
            empty.Show()
            Ctl(Of Button)(empty, "btnSelect").PerformClick()
            ' With no cases the list is empty, and Select leaves the id at 0.
            Assert.Equal(0, empty.selectedProviderId)
        End Using
    End Sub

End Class
