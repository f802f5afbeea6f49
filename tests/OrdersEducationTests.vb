Imports C1.Win.C1FlexGrid
Imports CrystalDecisions.Shared
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patientactivities
Imports Melralin.Solutions.swWindowControls

''' <summary>Patient orders, the orders and patient summary reports, patient education (local library and MedlinePlus).</summary>
Public Class OrdersEducationTests

    ''' <summary>
    ''' Runs before every test, as in the other test classes.
    ''' </summary>
    Public Sub New()
        TestSupport.StartDatabase()
    End Sub

    ''' <summary>A patient with a case and two visits with diagnoses (the later one: M54.5 then M54.2); returns its id.</summary>
    Private Shared Function NewPatientWithVisits(Optional withVisits As Boolean = True) As Integer
        ' withVisits False leaves the patient with no case, visit or diagnosis. Tests that expect
        ' "no diagnosis" use it that way.
        Dim pid As Integer = NewPatient("Test", "Orders")
        If withVisits Then
            Dim caseId As Integer = CInt(Scalar("SELECT ISNULL(MAX(case_id), 0) + 1 FROM dbo.cases"))
            Exec("INSERT INTO dbo.cases (case_id, patient_id, case_type_id, provider_id, case_description) VALUES (@p0, @p1, 1, 1, 'Low back')", caseId, pid)
            Dim v As Integer = CInt(Scalar("SELECT ISNULL(MAX(visit_id), 0) + 1 FROM dbo.visits"))
            ' Both visits belong to the new case: visit v on 2024-03-01 and visit v + 1 on
            ' 2024-04-02.
            Exec("INSERT INTO dbo.visits (visit_id, patient_id, case_id, visit_date, visit_type_id) VALUES (@p0, @p1, @p2, '2024-03-01', 1), (@p0 + 1, @p1, @p2, '2024-04-02', 1)", v, pid, caseId)
            ' The earlier visit gets diagnostic_id 7 and the later one gets ids 1 and 2, in that
            ' sequence order. The tests read these back as I10 for the earlier visit and M54.5,
            ' M54.2 for the later one.
            Exec("INSERT INTO dbo.phys_exam_diagnosis (visit_id, diagnostic_id, sequence_no) VALUES (@p0, 7, 1), (@p0 + 1, 1, 1), (@p0 + 1, 2, 2)", v)
        End If
        Return pid
    End Function

    Private Shared Function Page(text As String) As Control
        ' Only forms with a direct child named wB are searched, and the newest match is taken.
        ' Last throws when no page text contains the string, which fails the test.
        Return Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Controls.ContainsKey("wB")).Select(Function(f) f.Controls("wB")).Last(Function(b) b.Text.Contains(text))
    End Function

    <Fact>
    Public Sub CreatesAndEditsAnOrderWithDiagnosesInItsNotes()
        Dim pid As Integer = NewPatientWithVisits()
        Dim frm As New PatientOrdersEdit(0)
        frm.Show()
        ' Choosing Lab loads the lab orders into the grid.
        Ctl(Of RadioButton)(frm, "rbLab").Checked = True
        Dim grid As C1FlexGrid = Ctl(Of C1FlexGrid)(frm, "fgOrders")
        Assert.Equal({"Basic metabolic panel", "Complete blood count", "Follow-up examination", "Hemoglobin A1c"}, Column(grid, 2))
        ' Row 4 is Hemoglobin A1c. Column 1 is its check box, column 3 its option text and column
        ' 4 its indication.
        grid(4, 1) = True
        grid(4, 3) = "Fasting"
        grid(4, 4) = "Diabetes monitoring"
        ' SelectedValue chooses provider and office by id, not by their display text.
        Ctl(Of swComboBox)(frm, "cmbProvider").SelectedValue = 2
        Ctl(Of swComboBox)(frm, "cmbOffice").SelectedValue = 1
        Ctl(Of ComboBox)(frm, "cmbStatus").Text = "Ordered"
        Ctl(Of DateTimePicker)(frm, "dtpTestDate").Value = #5/6/2024#
        Ctl(Of TextBox)(frm, "txtNotes").Text = "Fasting 8 hours." & vbNewLine
        Ctl(Of Button)(frm, "pbGetDiagnosis").PerformClick()
        ' The diagnosis block is added straight after the existing notes, which is why the notes
        ' end with vbNewLine. Only the later visit's codes appear, in sequence_no order: M54.5
        ' (sequence 1) and then M54.2 (sequence 2).
        Assert.Equal("Fasting 8 hours." & vbNewLine & "DIAGNOSIS:" & vbNewLine & "M54.5 - Low back pain" & vbNewLine & "M54.2 - Cervicalgia", Ctl(Of TextBox)(frm, "txtNotes").Text)
        Click(frm, "swButtonSave")
        ' Scalar expects one value, and this patient has exactly one order.
        Dim orderId As Integer = CInt(Scalar("SELECT patient_order_id FROM dbo.patient_orders WHERE patient_id = @p0", pid))
        Assert.Equal("Lab|2|1|Ordered", CStr(Scalar("SELECT order_type + '|' + CAST(provider_id AS varchar) + '|' + CAST(office_id AS varchar) + '|' + status FROM dbo.patient_orders WHERE patient_order_id = @p0", orderId)))
        Assert.Equal(#5/6/2024#, CDate(Scalar("SELECT test_dt FROM dbo.patient_orders WHERE patient_order_id = @p0", orderId)).Date)
        ' One detail row is saved for the checked row. Its order_id is 3, and its indication and
        ' option come from columns 4 and 3.
        Assert.Equal("3|Diabetes monitoring|Fasting", CStr(Scalar("SELECT CAST(order_id AS varchar) + '|' + indication + '|' + option_description FROM dbo.patient_orders_detail WHERE patient_order_id = @p0", orderId)))

        Dim edit As New PatientOrdersEdit(orderId)
        edit.Show()
        grid = Ctl(Of C1FlexGrid)(edit, "fgOrders")
        Assert.True(CBool(grid(4, 1)))
        Assert.Equal("Fasting", grid(4, 3))
        ' The stored provider_id 2 is shown by name when the order is reopened.
        Assert.Equal("Miller, Brian", Ctl(Of ComboBox)(edit, "cmbProvider").Text)
        grid(4, 1) = False
        ' Unchecks Hemoglobin A1c and checks row 1, Basic metabolic panel.
        grid(1, 1) = True
        Ctl(Of ComboBox)(edit, "cmbStatus").Text = "Completed"
        Click(edit, "swButtonSave")
        Assert.Equal("Completed", Scalar("SELECT status FROM dbo.patient_orders WHERE patient_order_id = @p0", orderId))
        Assert.Equal(2, CInt(Scalar("SELECT order_id FROM dbo.patient_orders_detail WHERE patient_order_id = @p0", orderId)))
        ' Saving replaces the details rather than adding to them. Only the newly checked order,
        ' order_id 2, remains.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_orders_detail WHERE patient_order_id = @p0", orderId)))
    End Sub

    <Fact>
    Public Sub OrderNeedsTypeOfficeProviderAndItemsAndDiagnosisNeedsAVisit()
        ' A patient with no visits, so there is no diagnosis to fetch.
        Dim pid As Integer = NewPatientWithVisits(False)
        Dim frm As New PatientOrdersEdit(0)
        frm.Show()
        Assert.Equal({"No diagnosis found for this patient"}, AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbGetDiagnosis").PerformClick()))
        ' All four messages arrive in one dialog, joined by CrLf, in the order type, office,
        ' provider, orders.
        Assert.Equal({"Please select a Type (XRay, MRI, Lab)." & vbCrLf & "Please select an office." & vbCrLf & "Please select a provider." & vbCrLf & "Please select one or more orders."},
                     AnswerDialogs(Sub() Click(frm, "swButtonSave")))
        Ctl(Of RadioButton)(frm, "rbMRI").Checked = True
        Ctl(Of swComboBox)(frm, "cmbProvider").SelectedValue = 1
        Ctl(Of swComboBox)(frm, "cmbOffice").SelectedValue = 1
        ' Once type, provider and office are set, only the orders message is left.
        Assert.Equal({"Please select one or more orders."}, AnswerDialogs(Sub() Click(frm, "swButtonSave")))
        ' Neither refused save stored an order.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_orders WHERE patient_id = @p0", pid)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub MedlinePlusEducationNeedsASelectedRow()
        Dim pid As Integer = NewPatientWithVisits(False)
        Dim frm As New PatientEducationMedline(pid)
        frm.Show()
        Ctl(Of RadioButton)(frm, "rbMedications").Checked = True
        ' With no medications the grid holds only its header row.
        Assert.Equal(0, Ctl(Of C1FlexGrid)(frm, "fgActiveMedications").Rows.Count - 1)
        Assert.Empty(AnswerDialogs(Sub() Click(frm, "swButtonSave")))
        ' Saving with no row selected shows no dialog, keeps the form open and stores nothing.
        Assert.False(frm.IsDisposed)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM dbo.patient_education WHERE patient_id = @p0", pid)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub MakesAndExportsTheOrdersAndPatientSummaryReports()
        Dim pid As Integer = NewPatientWithVisits()
        Exec("INSERT INTO dbo.patient_orders (patient_order_id, patient_id, order_type, provider_id, office_id, status, test_dt) VALUES ((SELECT ISNULL(MAX(patient_order_id), 0) + 1 FROM dbo.patient_orders), @p0, 'XRay', 1, 2, 'Ordered', '2024-05-06')", pid)
        ' INSERT ... SELECT takes patient_order_id from the order just inserted. The patient has
        ' one order, so one detail row is made. Order 6 is shown in the report below as "X-ray
        ' lumbar spine, 2 views".
        Exec("INSERT INTO dbo.patient_orders_detail (patient_id, patient_order_id, order_id, indication, option_description) SELECT patient_id, patient_order_id, 6, 'Low back pain', 'With flexion/extension views' FROM dbo.patient_orders WHERE patient_id = @p0", pid)
        Dim data As New DataSet
        Using cn As New SqlClient.SqlConnection(swglobals.gConnectionString)
            Dim orders As New SqlClient.SqlDataAdapter("SELECT o.description, d.option_description, d.indication FROM dbo.patient_orders_detail d, dbo.orders o WHERE d.order_id = o.order_id AND d.patient_id = @p", cn)
            orders.SelectCommand.Parameters.AddWithValue("@p", pid)
            orders.Fill(data, "orders")
            ' Returns every diagnosis from both visits, ordered by date and then sequence, which
            ' gives 3 rows.
            Dim visits As New SqlClient.SqlDataAdapter("SELECT v.visit_date, c.code, c.description FROM dbo.visits v, dbo.phys_exam_diagnosis d, dbo.diagnostic_codes c WHERE v.visit_id = d.visit_id AND d.diagnostic_id = c.diagnostic_id AND v.patient_id = @p ORDER BY v.visit_date, d.sequence_no", cn)
            visits.SelectCommand.Parameters.AddWithValue("@p", pid)
            visits.Fill(data, "diagnoses")
        End Using

        ' Builds the orders report and feeds it the orders table and three string parameters. The
        ' date is passed as a short date string.
        Dim orderReport = New CachedPatientOrdersReport().CreateReport()
        orderReport.SetDataSource(data.Tables("orders"))
        orderReport.SetParameterValue("OrderDate", #5/6/2024#.ToShortDateString())
        orderReport.SetParameterValue("Provider", "Carter, Anna")
        orderReport.SetParameterValue("Office", "Riverside Office")
        ' The exported text is read in full, trailing white space is trimmed, and it is split on
        ' either CrLf or Lf, so either kind of line ending gives the same lines.
        Dim lines As String() = New StreamReader(orderReport.ExportToStream(ExportFormatType.Text)).ReadToEnd().TrimEnd().Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
        ' The expected lines are: report name, one line per parameter, a blank line, the table
        ' name with its row count, tab-separated headers, then the single row.
        Assert.Equal({"Report: PatientOrdersReport", "OrderDate: 5/6/2024", "Provider: Carter, Anna", "Office: Riverside Office", "",
                      "orders (1 rows)", "description" & vbTab & "option_description" & vbTab & "indication",
                      "X-ray lumbar spine, 2 views" & vbTab & "With flexion/extension views" & vbTab & "Low back pain"}, lines)

        Dim summary As New patientSummary()
        summary.SetDataSource(data.Tables("diagnoses"))
        summary.SetParameterValue("OfficeName", "Main Street Office")
        ' The dates are passed as Date values rather than strings, so they export with a time of
        ' day, as the assertion below shows.
        summary.SetParameterValue("From", #3/1/2024#)
        summary.SetParameterValue("To", #4/30/2024#)
        summary.SetParameterValue("PatientInformation_patientId", pid)
        Dim text As String = New StreamReader(summary.ExportToStream(ExportFormatType.Text)).ReadToEnd()
        ' Normalizes line endings before comparing. For example, "a" & vbLf & "b" becomes "a" &
        ' vbCrLf & "b". Text already in CrLf first gains a doubled CR, which the second Replace
        ' collapses back to CrLf.
        Assert.StartsWith("Report: patientSummary" & vbCrLf & "OfficeName: Main Street Office" & vbCrLf & "From: 3/1/2024 12:00:00 AM" & vbCrLf & "To: 4/30/2024 12:00:00 AM" & vbCrLf & "PatientInformation_patientId: " & pid & vbCrLf, text.Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
        ' Three rows: one diagnosis from the earlier visit and two from the later one.
        Assert.Contains("diagnoses (3 rows)", text)
        Assert.Contains("M54.2" & vbTab & "Cervicalgia", text)
    End Sub

    <Fact>
    Public Sub RecordsEducationFromTheLocalLibraryAndOpensItsDocument()
        Dim pid As Integer = NewPatientWithVisits()
        Exec("INSERT INTO dbo.patient_medications (medications_id, patient_id, medication, status) VALUES ((SELECT ISNULL(MAX(medications_id), 0) + 1 FROM dbo.patient_medications), @p0, 'Metformin  500 MG', 'Active')", pid)
        ' The temporary file holds the document text that is found again later in the opened page.
        Dim doc As String = Path.GetTempFileName()
        File.WriteAllText(doc, "Taking metformin with meals.")
        Dim eduId As Integer = CInt(Scalar("SELECT MAX(education_id) + 1 FROM dbo.education"))
        ' The entry is keyed on "metformin" and is not from an external source. Its description
        ' includes eduId, so it is unique in the list.
        Exec("INSERT INTO dbo.education (education_id, description, launch_path, key_words, status, external_source) VALUES (@p0, @p1, @p2, 'metformin', 'Active', 'N')", eduId, "Metformin handout " & eduId, doc)
        Dim frm As New PatientEducationEdit(pid)
        frm.Show()
        Dim list As ListBox = Ctl(Of ListBox)(frm, "lbEducation")
        ' With cbDiagnosis checked, the list offers library entries linked to the patient's
        ' diagnoses.
        Assert.Contains("Neck care", list.Items.Cast(Of String)())
        Assert.Contains("Low back exercises", list.Items.Cast(Of String)())
        Ctl(Of CheckBox)(frm, "cbDiagnosis").Checked = False
        ' Once cbDiagnosis is unchecked, only the entry whose key word matches the active
        ' medication is listed.
        Assert.Equal({"Metformin handout " & eduId}, list.Items.Cast(Of String)())
        ' Saving with nothing selected is refused.
        Assert.Equal({"Please enter an education that will be given/was given to the patient."}, AnswerDialogs(Sub() Click(frm, "swButtonSave")))
        list.SelectedIndex = 0
        Ctl(Of TextBox)(frm, "txtDescription").Text = "Reviewed with patient"
        Click(frm, "swButtonSave")
        ' The saved row keeps the chosen education's id and the typed description.
        Assert.Equal(eduId & "|Reviewed with patient", CStr(Scalar("SELECT CAST(education_id AS varchar) + '|' + description FROM dbo.patient_education WHERE patient_id = @p0", pid)))
        ' Saving opens the document in a form whose wB control contains the file's text. That form
        ' is closed here.
        Page("Taking metformin with meals.").FindForm().Close()
        ' The education form disposes itself after a successful save.
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub RecordsMedlinePlusEducationForADiagnosisAndOpensItsPage()
        Dim pid As Integer = NewPatientWithVisits()
        Dim port As Integer = FreePort()
        ' Starts the local service host on a free port so the MedlinePlus page can be served
        ' locally.
        Dim services = ServicesStandIn.ServiceHost.Start(port)
        Dim oldPath As String = CStr(Scalar("SELECT launch_path FROM dbo.education WHERE education_id = 1"))
        ' Education 1 now points at the local host. Its old path is saved first and restored in
        ' Finally.
        Exec("UPDATE dbo.education SET launch_path = @p0 WHERE education_id = 1", "http://127.0.0.1:" & port & "/medlineplus")
        ' All of the patient's cases are made inactive, so the case combo shows one only after
        ' cbIncludeInactive is checked.
        Exec("UPDATE dbo.cases SET status = 'InActive' WHERE patient_id = @p0", pid)
        Try
            Dim frm As New PatientEducationMedline(pid)
            frm.Show()
            Dim codes As C1FlexGrid = Ctl(Of C1FlexGrid)(frm, "fgAvailableCodes")
            ' The codes grid is sorted by code rather than by sequence, so M54.5 is in row 2 even
            ' though its sequence is 1.
            Assert.Equal({"M54.2", "M54.5"}, {codes(1, 0), codes(2, 0)})
            Ctl(Of CheckBox)(frm, "cbIncludeInactive").Checked = True
            Assert.StartsWith("Low back", Ctl(Of ComboBox)(frm, "cmbCase").Text)
            Ctl(Of ComboBox)(frm, "cmbVisits").SelectedIndex = 1
            ' Visit index 1 is the earlier visit, with its single code I10, so index 0 is the
            ' 2024-04-02 visit.
            Assert.Equal({"I10"}, Column(codes, 0))
            Ctl(Of ComboBox)(frm, "cmbVisits").SelectedIndex = 0
            ' Row 2 of the later visit's codes is M54.5, the code that is saved and looked up.
            codes.Row = 2
            Click(frm, "swButtonSave")
            Assert.Equal("1|ICD: M54.5 - Low back pain", CStr(Scalar("SELECT CAST(education_id AS varchar) + '|' + description FROM dbo.patient_education WHERE patient_id = @p0", pid)))
            Dim browser As Control = Page("Code: M54.5")
            ' The opened page shows the code and the code system used for the lookup.
            Assert.Contains("Code system: ICD-9-CM (2.16.840.1.113883.6.103)", browser.Text)
            browser.FindForm().Close()
        Finally
            Exec("UPDATE dbo.education SET launch_path = @p0 WHERE education_id = 1", oldPath)
            services.Stop()
        End Try
    End Sub

End Class
