Imports System.Net
Imports C1.Win.C1FlexGrid
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patientactivities

''' <summary>Rcopia e-prescribing from the medication screens' Manage button, against the Services stand-in.</summary>
Public Class RcopiaTests
    Implements IDisposable

    ''' <summary>
    ''' These are shared so the host started by the first test instance serves every later test;
    ''' xUnit makes a new instance per test.
    ''' </summary>
    Private Shared services As ServicesStandIn.ServiceHost
    Private Shared baseUrl As String

    Public Sub New()
        TestSupport.StartDatabase()
        If services Is Nothing Then
            Dim port As Integer = FreePort()
            ' The host is started once, on a free loopback port.
            services = ServicesStandIn.ServiceHost.Start(port)
            baseUrl = "http://127.0.0.1:" & port
        End If
        ' The URLs are reset before every test because SendsPatientAndProblemList points the
        ' upload URL at a dead port and leaves it there.
        Exec("UPDATE dbo.MU_setup SET rcopia_browser_url = @p0, rcopia_upload_url = @p1, rcopia_download_url = @p2", baseUrl & "/sso", baseUrl & "/upload", baseUrl & "/download")
        ' The e-prescribing path is switched on for each test and off in Dispose, so other test
        ' classes run with it disabled. Clearing the user id forces the provider pick to set it.
        swglobals.gDrFirstEnabled = True
        swglobals.gRcopiaUserID = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        swglobals.gDrFirstEnabled = False
    End Sub

    ''' <summary>A patient with (or without) the demographics Rcopia asks for.</summary>
    Private Shared Function NewRcopiaPatient(Optional complete As Boolean = True) As Integer
        Dim id As Integer = NewPatient("Rose", "Rcopia")
        ' Seven demographics are filled in; the missing-info test expects the same seven to be
        ' named when they are left empty.
        If complete Then Exec("UPDATE dbo.patient SET sex = 'F', date_of_birth = '1970-04-01', address_1 = '1 Main St', city = 'Springfield', state = 'IL', zip = '62701', mobile_phone_1 = '555-0100' WHERE patient_id = @p0", id)
        Return id
    End Function

    ''' <summary>Posts a send_* request to the engine as the Rcopia web screens would record it.</summary>
    Private Shared Sub Send(command As String, list As String)
        Using client As New WebClient()
            ' UploadString posts the body. The records sent here are served back when the screen
            ' pulls data as the window closes.
            Dim answer As String = client.UploadString(baseUrl & "/upload", "xml=<RCExtRequest><Request><Command>" & command & "</Command>" & list & "</Request></RCExtRequest>")
            ' An answer without ok status fails the test at once, before any screen opens.
            Assert.Contains("<Status>ok</Status>", answer)
        End Using
    End Sub

    ''' <summary>Opens the medication list, picks the provider and presses Manage; the Rcopia window is closed as it shows.</summary>
    Private Shared Function Manage(Of T As Form)(frm As T, Optional onDialog As Action(Of Form) = Nothing, Optional pick As Boolean = True) As List(Of String)
        frm.Show()
        ' Index 0 is the first provider, whose pick sets the user id to provider1. With pick False
        ' the combo stays at -1.
        If pick Then Ctl(Of ComboBox)(frm, "cmbProvider").SelectedIndex = 0
        ' Each modal window, message box or service window, is answered OK and closed. onDialog
        ' runs only for windows that are not message boxes, and the list holds their texts in the
        ' order they opened.
        Return AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbManage").PerformClick(), DialogResult.OK, onDialog)
    End Function

    <Fact>
    Public Sub ProviderPickerSetsRcopiaUser()
        NewRcopiaPatient()
        Dim frm As New ActiveMedication()
        frm.Show()
        ' No provider is preselected when the form opens.
        Assert.Equal(-1, Ctl(Of ComboBox)(frm, "cmbProvider").SelectedIndex)
        Ctl(Of ComboBox)(frm, "cmbProvider").SelectedIndex = 0
        Assert.Equal("provider1", swglobals.gRcopiaUserID)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SendsPatientAndProblemList()
        Dim pid As Integer = NewRcopiaPatient()
        ' update_diagnosis is set to 'Y' before Manage so that the diagnoses are part of what is
        ' posted.
        Exec("UPDATE dbo.patient SET update_diagnosis = 'Y' WHERE patient_id = @p0", pid)
        ' The visit id is one past the highest one, because the database is shared by every test
        ' in the process.
        Dim visitId As Integer = CInt(Scalar("SELECT ISNULL(MAX(visit_id), 0) + 1 FROM dbo.visits"))
        Exec("INSERT INTO dbo.visits (visit_id, patient_id, visit_date) VALUES (@p0, @p1, '2024-05-02')", visitId, pid)
        ' The code is inserted only when absent, since an earlier test in the same database may
        ' already have added id 9100.
        Exec("INSERT INTO dbo.diagnostic_codes (diagnostic_id, code, description) SELECT 9100, 'M54.5', 'Low back pain' WHERE NOT EXISTS (SELECT * FROM dbo.diagnostic_codes WHERE diagnostic_id = 9100)")
        Exec("INSERT INTO dbo.phys_exam_diagnosis (visit_id, diagnostic_id) VALUES (@p0, 9100)", visitId)
        Dim frm As New ActiveMedication()
        Manage(frm)
        ' Ids returned by the host are stored: rcopia_id on the patient and external_id on the
        ' diagnosis, with prefixes Patient and Problem.
        Assert.StartsWith("Patient", CStr(Scalar("SELECT rcopia_id FROM dbo.patient WHERE patient_id = @p0", pid)))
        Assert.StartsWith("Problem", CStr(Scalar("SELECT external_id FROM dbo.phys_exam_diagnosis WHERE visit_id = @p0", visitId)))
        ' A problem list that cannot be posted leaves the new diagnosis without an id; the page still opens
        ' (the engine is back when it closes).
        Exec("UPDATE dbo.MU_setup SET rcopia_upload_url = @p0", "http://127.0.0.1:" & FreePort() & "/upload")
        ' Diagnostic id 1 is added after the first send, so it is the one left without an external
        ' id.
        Exec("INSERT INTO dbo.phys_exam_diagnosis (visit_id, diagnostic_id) VALUES (@p0, 1)", visitId)
        ' Only the service window appears, so the failed post shows no message. onDialog restores
        ' the upload URL global while the window is open, before closing triggers the pull.
        Assert.Equal({"Rcopia"}, Manage(frm, Sub(dlg) swglobals.gRcopiaUploadURL = baseUrl & "/upload"))
        Assert.Null(Scalar("SELECT external_id FROM dbo.phys_exam_diagnosis WHERE visit_id = @p0 AND diagnostic_id = 1", visitId))
        frm.Close()
    End Sub

    <Fact>
    Public Sub OpensSignOnPage()
        Dim pid As Integer = NewRcopiaPatient()
        Dim page As String = Nothing
        Dim frm As New ActiveMedication()
        ' The window holds exactly one TextBox; Single throws if that changes.
        Manage(frm, Sub(dlg) page = dlg.Controls.OfType(Of TextBox)().Single().Text)
        ' The sign-on page carries the picked user, the patient's id and name, and the screen to
        ' open.
        Assert.Contains("User: provider1", page)
        Assert.Contains("Patient: " & pid & " Rose Rcopia", page)
        Assert.Contains("Screen: patient", page)
        frm.Close()
    End Sub

    <Fact>
    Public Sub PullsAllergiesMedicationsAndPrescriptionsOnClose()
        Dim pid As Integer = NewRcopiaPatient()
        ' An active allergy record named nkda exists before the pull; the pull turns it InActive.
        Exec("INSERT INTO dbo.patient_medication_allergy (medication_allergy_id, patient_id, medication, reaction, status) VALUES ((SELECT ISNULL(MAX(medication_allergy_id), 0) + 1 FROM dbo.patient_medication_allergy), @p0, 'nkda', '', 'Active')", pid)
        Dim p As String = "<Patient><ExternalID>" & pid & "</ExternalID></Patient>"
        ' The NDC list holds two codes, and only the first is stored in ndc_code.
        Send("send_allergy", "<AllergyList><Allergy>" & p & "<Allergen><Name>Penicillin</Name><Drug><NDCID>0001,0002</NDCID></Drug></Allergen><Reaction><Description>Hives</Description></Reaction><Status><Active/></Status><OnsetDate>03/01/2020</OnsetDate></Allergy></AllergyList>")
        Send("send_medication", "<MedicationList><Medication>" & p & "<Sig><Drug><BrandName>Lisinopril 10 MG Oral Tablet</BrandName><Strength>10 mg</Strength></Drug><Dose>1</Dose><DoseUnit>tablet</DoseUnit><DoseTiming>daily</DoseTiming><Route>Oral</Route></Sig><StartDate>04/01/2024</StartDate></Medication></MedicationList>")
        Send("send_prescription", "<PrescriptionList><Prescription>" & p & "<Provider><Username>provider1</Username></Provider><CompletionAction>Printed</CompletionAction><Sig><Drug><BrandName>Amoxicillin 500 MG</BrandName></Drug><Dose>1</Dose><DoseTiming>three times daily</DoseTiming></Sig><StartDate>05/02/2024</StartDate></Prescription></PrescriptionList>")
        Dim frm As New ActiveMedication()
        Assert.Equal({"Rcopia"}, Manage(frm))
        Assert.Equal("Hives", Scalar("SELECT reaction FROM dbo.patient_medication_allergy WHERE patient_id = @p0 AND medication = 'Penicillin' AND status = 'Active' AND ndc_code = '0001'", pid))
        Assert.Equal("InActive", Scalar("SELECT status FROM dbo.patient_medication_allergy WHERE patient_id = @p0 AND medication = 'nkda'", pid))
        ' The strength of 10 mg is stored as 10 in strength_value.
        Assert.Equal("10", Scalar("SELECT strength_value FROM dbo.patient_medications WHERE patient_id = @p0 AND medication = 'Lisinopril 10 MG Oral Tablet' AND status = 'Active'", pid))
        Assert.Equal("Printed", Scalar("SELECT completion_action FROM dbo.patient_prescriptions WHERE patient_id = @p0 AND medication = 'Amoxicillin 500 MG'", pid))
        ' Adding the allergy and adding the medication each write one audit row under screen 220.
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM dbo.audit_log WHERE patient_id = @p0 AND screen_id = 220 AND original_version IN ('Added Allergy - Penicillin', 'Add Medication - Lisinopril 10 MG Oral Tablet')", pid)))
        ' All three update stamps are set after the pull.
        Assert.NotNull(Scalar("SELECT last_med_update FROM dbo.patient WHERE patient_id = @p0 AND last_allergy_update IS NOT NULL AND last_rx_update IS NOT NULL", pid))
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(frm, "fgActiveMedication")
        ' Rows.Count includes the header, so this is one data row: the medication alone, without
        ' the allergy or prescription.
        Assert.Equal(1, grid.Rows.Count - 1)
        Assert.StartsWith("Lisinopril 10 MG Oral Tablet", CStr(grid(1, "medication")))
        ' Neither drug has an RxNorm code: no allergy alert.
        Assert.Empty(Application.OpenForms.OfType(Of swClinicalDecisions.ClinicalDecisionsViewer)())
        frm.Close()
    End Sub

    <Fact>
    Public Sub PrescriptionListRefreshesAfterManage()
        Dim pid As Integer = NewRcopiaPatient()
        Send("send_prescription", "<PrescriptionList><Prescription><Patient><ExternalID>" & pid & "</ExternalID></Patient><CompletionAction>Sent</CompletionAction><Sig><Drug><BrandName>Naproxen 500 MG</BrandName></Drug></Sig></Prescription></PrescriptionList>")
        ' A lab result flagged H is the input for the alert checked below.
        Exec("INSERT INTO dbo.patient_lab_results (lab_result_id, patient_id, abnormal_flag) VALUES ((SELECT ISNULL(MAX(lab_result_id), 0) + 1 FROM dbo.patient_lab_results), @p0, 'H')", pid)
        Dim frm As New ActivePrescription()
        Manage(frm)
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(frm, "fgActiveMedication")
        Assert.Equal(1, grid.Rows.Count - 1)
        Assert.StartsWith("Naproxen 500 MG", CStr(grid(1, "medication")))
        ' After the pull, the title gains the last update stamp.
        Assert.StartsWith("Patient Medications    *Last Rcopia Update: ", frm.Text)
        ' The alert window opens after the pull because of the abnormal lab result.
        Dim alerts As swClinicalDecisions.ClinicalDecisionsViewer = Opened(Of swClinicalDecisions.ClinicalDecisionsViewer)()
        Assert.Equal({"A lab result of the patient is flagged abnormal (high or low)."}, alerts.lstAlerts.Items.Cast(Of String)())
        alerts.Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub ManageNeedsProvider()
        Dim pid As Integer = NewRcopiaPatient()
        Dim frm As New ActiveMedication()
        ' The message replaces the service window and nothing is posted, so the patient gets no
        ' rcopia_id.
        Assert.Equal({"Please select a provider to continue"}, Manage(frm, pick:=False))
        Assert.Null(Scalar("SELECT rcopia_id FROM dbo.patient WHERE patient_id = @p0", pid))
        frm.Close()
    End Sub

    <Fact>
    Public Sub MissingDemographicsAreNamedAndNothingIsSent()
        Dim pid As Integer = NewRcopiaPatient(complete:=False)
        Dim frm As New ActiveMedication()
        Dim texts As List(Of String) = Manage(frm)
        ' All seven fields are named, one per line, in the order NewRcopiaPatient fills them; only
        ' the first message is checked.
        Assert.Equal("Missing Info: The current patient is missing the following demographic information: " & vbCrLf & "Sex" & vbCrLf & "Date of Birth" & vbCrLf &
                     "Address 1" & vbCrLf & "City" & vbCrLf & "State" & vbCrLf & "Zip" & vbCrLf & "Mobile Phone", texts(0))
        Assert.Null(Scalar("SELECT rcopia_id FROM dbo.patient WHERE patient_id = @p0", pid))
        ' The medication update stamp stays empty, so no pull ran either.
        Assert.Null(Scalar("SELECT last_med_update FROM dbo.patient WHERE patient_id = @p0", pid))
        frm.Close()
    End Sub

End Class
