Imports System.Globalization
Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patientactivities

Public Class DiagnosisTests

    ''' <summary>
    ''' The constructor sets these to the next free ids. Visits are numbered v to v + 3, and the
    ''' helpers refer to them by the offset n.
    ''' </summary>
    Private pid, caseId, v As Integer

    ''' <summary>
    ''' A patient with an active case (visits 1/2, 1/3 and locked 1/10/2012) and an inactive one (12/1/2011).
    ''' Lumbago (724.2, id 8) on all three, its concept changed at 1/10; cervicalgia (723.1, id 9) resolved at 1/3.
    ''' </summary>
    Public Sub New()
        TestSupport.StartDatabase()
        ' Both the default culture and the running thread's culture are set to en-US, so grid and
        ' list text shows dates in the month/day/year form the assertions expect.
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("en-US")
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.DefaultThreadCurrentCulture
        ' The patient id is one past the highest id in visits. No patient row is inserted; the
        ' patient exists only through its cases and visits.
        pid = CInt(TestSupport.Scalar("select isnull(max(patient_id), 0) + 1 from visits"))
        caseId = CInt(TestSupport.Scalar("select isnull(max(case_id), 0) + 1 from cases"))
        v = CInt(TestSupport.Scalar("select isnull(max(visit_id), 0) + 1 from visits"))
        TestSupport.Exec("insert into cases (case_id, patient_id, case_type_id, case_description) values (@p0, @p1, 1, 'Low back')", caseId, pid)
        TestSupport.Exec("insert into cases (case_id, patient_id, case_type_id, case_description, status) values (@p0, @p1, 3, 'Old neck', 'InActive')", caseId + 1, pid)
        ' Visit type 2 is listed as "New patient exam" and type 1 as "Office visit". The third
        ' visit is the only locked one, flagged "Y".
        AddVisit(0, caseId, #1/2/2012#, 2, "N")
        AddVisit(1, caseId, #1/3/2012#, 1, "N")
        AddVisit(2, caseId, #1/10/2012#, 1, "Y")
        AddVisit(3, caseId + 1, #12/1/2011#, 1, "N")
        AddDiagnosis(0, 8, 1, 279039007, Nothing, Nothing)
        AddDiagnosis(0, 9, 2, 81680005, #1/2/2012#, Nothing)
        ' This row's update date is set but is not expected to appear as an "LU:" line in the
        ' history.
        AddDiagnosis(1, 8, 1, 279039007, #1/1/1900#, Nothing)
        TestSupport.Exec("insert into phys_exam_diagnosis_status (visit_id, diagnostic_id, snomed_ct_id, status) values (@p0, 9, 81680005, 'Resolved')", v + 1)
        ' The third visit changes the concept from 279039007 to 202882003. AddDiagnosis sets
        ' changed_dt only when a prior concept is given.
        AddDiagnosis(2, 8, 1, 202882003, Nothing, 279039007)
        ' The inactive case's visit has diagnostic 10 with no SNOMED concept. It appears in the
        ' ICD history but not in the SNOMED list.
        AddDiagnosis(3, 10, 1, Nothing, Nothing, Nothing)
        swglobals.gnCurrentPatientId = pid
        swglobals.gnCurrentCaseId = caseId
    End Sub

    Private Sub AddVisit(n As Integer, visitCase As Integer, day As Date, type As Integer, locked As String)
        TestSupport.Exec("insert into visits (visit_id, patient_id, case_id, visit_date, visit_type_id, locked) values (@p0, @p1, @p2, @p3, @p4, @p5)", v + n, pid, visitCase, day, type, locked)
    End Sub

    ''' <summary>
    ''' The Object parameters let callers pass Nothing for a missing value. The sequence is stored
    ''' as a Short, which is why a read-back is compared with 1S.
    ''' </summary>
    Private Sub AddDiagnosis(n As Integer, diagnosticId As Integer, seq As Integer, snomed As Object, updated As Object, prior As Object)
        TestSupport.Exec("insert into phys_exam_diagnosis (visit_id, diagnostic_id, sequence_no, row_version, snomed_ct_id, update_dt, prior_snomed_ct_id, changed_dt) values (@p0, @p1, @p2, 1, @p3, @p4, @p5, @p6)",
                         v + n, diagnosticId, CShort(seq), snomed, updated, prior, If(prior Is Nothing, Nothing, CObj(#1/10/2012#)))
    End Sub

    ''' <summary>The codes of the visit n in their order.</summary>
    Private Function VisitCodes(n As Integer) As String
        ' Reads the diagnostic ids of visit v + n in sequence order and joins them with commas.
        ' For example, codes added at the top give "5,3,8,9".
        Dim codes As New List(Of String)
        Using cn As New SqlClient.SqlConnection(swglobals.gConnectionString)
            cn.Open()
            Dim rdr = New SqlClient.SqlCommand("select diagnostic_id from phys_exam_diagnosis where visit_id = " & (v + n) & " order by sequence_no", cn).ExecuteReader()
            While rdr.Read()
                codes.Add(rdr(0).ToString)
            End While
        End Using
        Return String.Join(",", codes)
    End Function

    Private Function Audits(action As String) As String
        ' Builds one string per audit row, as case:visit: followed by the original and current
        ' versions with nothing between them. The rows are joined with ";" in audit id order. The
        ' result is null when there are no rows, which the add-refusal test relies on.
        Return CStr(TestSupport.Scalar("select group_concat(case_id || ':' || visit_id || ':' || original_version || current_version, ';') from (select * from audit_log where patient_id = @p0 and action = @p1 order by audit_log_id)", pid, action))
    End Function

    ''' <summary>Ticks the code (column 1) at the given position (column 4, "" for none).</summary>
    Private Shared Sub TickCode(grid As C1FlexGrid, code As String, position As String)
        ' The code is looked up in grid column 2. Adding 1 to the zero-based index skips the
        ' header row, and then column 1 is ticked and the position is written to column 4.
        Dim r As Integer = Column(grid, 2).IndexOf(code) + 1
        grid(r, 1) = True
        grid(r, 4) = position
    End Sub

    Private Shared Sub TickVisit(frm As Form, text As String)
        ' Ticks the first visit whose text starts with the given text, such as a visit date.
        Ctl(Of ListView)(frm, "lvVisits").Items.Cast(Of ListViewItem)().First(Function(i) i.Text.StartsWith(text)).Checked = True
    End Sub

    Private Shared Sub KeyUp(box As Control)
        ' OnKeyUp is not public, so reflection raises it. This runs the form's filter handler as
        ' if a key had been released in the box.
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.A)})
    End Sub

    <Fact>
    Public Sub HistoryListsIcdAndSnomedWithAndWithoutRemoved()
        ' Neck pain, resolved at 1/3, has a second status at 1/10: the first closing stands.
        TestSupport.Exec("insert into phys_exam_diagnosis_status (visit_id, diagnostic_id, snomed_ct_id, status) values (@p0, 9, 81680005, 'Inactive')", v + 2)
        Using frm As New DiagnosisHistory()
            frm.Show()
            Dim icd = Ctl(Of C1FlexGrid)(frm, "fgDiagnosisHistory")
            Assert.Equal({"724.2", "723.1", "401.9"}, Column(icd, 1))
            Assert.Equal({Nothing, "1/3/2012", Nothing}, Column(icd, 4))
            Assert.Equal({Nothing, "Resolved", Nothing}, Column(icd, 5))

            Ctl(Of RadioButton)(frm, "rbSnomed").Checked = True
            Dim sno = Ctl(Of C1FlexGrid)(frm, "fgSnomedDiagnosis")
            ' Low back pain changed to plantar fasciitis at 1/10; its 1/1/1900 update date is no "LU:" line.
            Assert.Equal({"202882003", "81680005"}, Column(sno, 1))
            Assert.Equal({"Plantar fasciitis (disorder)", "Neck pain (finding)"}, Column(sno, 2))
            Assert.Equal({"1/10/2012", Nothing}, Column(sno, 4))
            Assert.Equal({Nothing, "1/3/2012"}, Column(sno, 5))
            Assert.Equal({Nothing, "Resolved" & vbCrLf & "LU: 1/2/2012"}, Column(sno, 6))

            ' Clearing "include removed" drops the resolved neck pain from both lists. The ICD
            ' list is refreshed when its radio button is picked again.
            Ctl(Of CheckBox)(frm, "cbIncludeRemoved").Checked = False
            Assert.Equal({"202882003"}, Column(sno, 1))
            Ctl(Of RadioButton)(frm, "rbICD").Checked = True
            Assert.Equal({"724.2", "401.9"}, Column(icd, 1))
        End Using
    End Sub

    <Fact>
    Public Sub MassMaintenanceListsCasesVisitsAndFiltersCodes()
        Using frm As New MassMaintDiagnosis()
            frm.Show()
            Dim cmbCase = Ctl(Of ComboBox)(frm, "cmbCase")
            ' At first only the active case is listed, followed by a blank entry. Including
            ' inactive cases adds the old case first, and the selection stays on the active case
            ' at index 1.
            Assert.Equal({"Low back,  First Visit: 1/2/2012", ""}, cmbCase.Items.Cast(Of Object).Select(Function(i) i.ToString))
            Ctl(Of CheckBox)(frm, "cbIncludeInactive").Checked = True
            Assert.Equal({"Old neck,  First Visit: 12/1/2011", "Low back,  First Visit: 1/2/2012", ""}, cmbCase.Items.Cast(Of Object).Select(Function(i) i.ToString))
            Assert.Equal(1, cmbCase.SelectedIndex)

            Dim visits = Ctl(Of ListView)(frm, "lvVisits").Items.Cast(Of ListViewItem)()
            ' Visits are listed newest first, and only the locked visit is shaded LightSalmon.
            Assert.Equal({"1/10/2012 - Office visit", "1/3/2012 - Office visit", "1/2/2012 - New patient exam"}, visits.Select(Function(i) i.Text))
            Assert.Equal({True, False, False}, visits.Select(Function(i) i.BackColor = Drawing.Color.LightSalmon))

            Dim grid = Ctl(Of C1FlexGrid)(frm, "fgAvailableCodes")
            Dim cmbCategories = Ctl(Of ComboBox)(frm, "cmbCategories")
            cmbCategories.SelectedIndex = 0
            Assert.Equal({"M54.5", "M54.2"}, Column(grid, 2))
            cmbCategories.SelectedIndex = cmbCategories.Items.Count - 1
            Dim txtContains = Ctl(Of TextBox)(frm, "txtContains")
            txtContains.Text = "pain"
            KeyUp(txtContains)
            Assert.Equal({"M25.571", "M54.5"}, Column(grid, 2))
            txtContains.Text = ""
            Dim txtIcdCode = Ctl(Of TextBox)(frm, "txtIcdCode")
            txtIcdCode.Text = "72"
            KeyUp(txtIcdCode)
            Assert.Equal({"723.1", "724.2"}, Column(grid, 2))
            txtIcdCode.Text = ""
            Ctl(Of ComboBox)(frm, "cmbVisits").SelectedIndex = 1
            Assert.Equal({"724.2"}, Column(grid, 2))
        End Using
    End Sub

    ''' <summary>
    ''' Ticked codes are inserted above the existing ones in their given positions, and the others
    ''' move down. The locked third visit is left as it was. One dialog is shown, and audit rows are
    ''' written only for the first visit.
    ''' </summary>
    <Fact>
    Public Sub MassMaintenanceAddsCodesAtTheTopOfUnlockedVisitsWithAudits()
        Using frm As New MassMaintDiagnosis()
            frm.Show()
            Dim grid = Ctl(Of C1FlexGrid)(frm, "fgAvailableCodes")
            TickCode(grid, "M25.571", "2")
            TickCode(grid, "M21.41", "1")
            TickVisit(frm, "1/2/2012")
            TickVisit(frm, "1/10/2012")
            Dim texts = TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbAdd").PerformClick(), DialogResult.Yes)
            Assert.Single(texts)
        End Using
        Assert.Equal("5,3,8,9", VisitCodes(0))
        Assert.Equal("8", VisitCodes(1))
        Assert.Equal("8", VisitCodes(2))
        Assert.Equal(caseId & ":" & v & ":M25.571 - Pain in right ankle and joints of right foot;" & caseId & ":" & v & ":M21.41 - Flat foot [pes planus], right foot", Audits("C"))
    End Sub

    ''' <summary>
    ''' The last case entry covers all cases. The position and onset are entered in the grid cells.
    ''' With rbBottom checked, the code is added after the existing 8 on the second visit, and its
    ''' audit row records case 0.
    ''' </summary>
    <Fact>
    Public Sub MassMaintenanceAddsOneCodeGivenAPositionAtTheBottomForAllCases()
        Using frm As New MassMaintDiagnosis()
            frm.Show()
            Dim cmbCase = Ctl(Of ComboBox)(frm, "cmbCase")
            cmbCase.SelectedIndex = cmbCase.Items.Count - 1
            Ctl(Of RadioButton)(frm, "rbBottom").Checked = True
            Dim grid = Ctl(Of C1FlexGrid)(frm, "fgAvailableCodes")
            TickCode(grid, "I10", "")
            EditCell(grid, Column(grid, 2).IndexOf("I10") + 1, "position", "3")
            EditCell(grid, Column(grid, 2).IndexOf("I10") + 1, "onset", "1/5/2012")
            TickVisit(frm, "1/3/2012")
            TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbAdd").PerformClick(), DialogResult.Yes)
        End Using
        Assert.Equal("8,7", VisitCodes(1))
        Assert.Equal(#1/5/2012#, TestSupport.Scalar("select onset_dt from phys_exam_diagnosis where visit_id = @p0 and diagnostic_id = 7", v + 1))
        Assert.Equal("0:" & (v + 1) & ":I10 - Essential (primary) hypertension", Audits("C"))
    End Sub

    ''' <summary>
    ''' Removing 724.2 (id 8) leaves the first visit with only 9, renumbered to sequence 1. The
    ''' locked visit keeps its 8, and two dialogs are shown.
    ''' </summary>
    <Fact>
    Public Sub MassMaintenanceRemovesCodesFromUnlockedVisitsWithAudits()
        Using frm As New MassMaintDiagnosis()
            frm.Show()
            TickCode(Ctl(Of C1FlexGrid)(frm, "fgAvailableCodes"), "724.2", "")
            TickVisit(frm, "1/2/2012")
            TickVisit(frm, "1/10/2012")
            Dim texts = TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbRemove").PerformClick(), DialogResult.Yes)
            Assert.Equal(2, texts.Count)
        End Using
        Assert.Equal("9", VisitCodes(0))
        Assert.Equal(1S, TestSupport.Scalar("select sequence_no from phys_exam_diagnosis where visit_id = @p0", v))
        Assert.Equal("8", VisitCodes(2))
        Assert.Equal(caseId & ":" & v & ":724.2 - Lumbago", Audits("D"))
    End Sub

    ''' <summary>
    ''' Each refusal is checked in turn: nothing ticked, then positions 1 and 3 that are not
    ''' sequential, then positions 1 and 2 with no visit ticked. No add happens, so no audit row is
    ''' written.
    ''' </summary>
    <Fact>
    Public Sub MassMaintenanceAddRefusesMissingCodesPositionsOrVisits()
        Using frm As New MassMaintDiagnosis()
            frm.Show()
            Dim add As Action = Sub() Ctl(Of Button)(frm, "pbAdd").PerformClick()
            Assert.Equal("Please select at least one diagnosis to add to visits.", TestSupport.AnswerDialogs(add, DialogResult.Yes).Last)
            Dim grid = Ctl(Of C1FlexGrid)(frm, "fgAvailableCodes")
            TickCode(grid, "I10", "1")
            TickCode(grid, "E11.9", "3")
            Assert.Equal("Please select the position for each diagnosis being added and number sequentially.", TestSupport.AnswerDialogs(add, DialogResult.Yes).Last)
            TickCode(grid, "E11.9", "2")
            Assert.Equal("Please select at least one visit to add diagnosis to.", TestSupport.AnswerDialogs(add, DialogResult.Yes).Last)
        End Using
        Assert.Null(Audits("C"))
    End Sub

    ''' <summary>
    ''' The picked concept fills column 5 of the selected row. The update then writes it to every
    ''' row of diagnostic 8 for this patient, including the locked visit, which gives three rows.
    ''' </summary>
    <Fact>
    Public Sub SnomedMappingWritesThePickedConceptToAllThePatientsRows()
        Using frm As New MassMaintSnoMed()
            frm.Show()
            Ctl(Of CheckBox)(frm, "cbIncludeInactive").Checked = True
            Assert.Equal(3, Ctl(Of ComboBox)(frm, "cmbCase").Items.Count)
            Dim grid = Ctl(Of C1FlexGrid)(frm, "fgSnomedToUpdate")
            Assert.Equal({"723.1", "724.2"}, Column(grid, 2))
            Assert.Equal({"81680005", "279039007"}, Column(grid, 4))
            grid.Row = 2
            PickConcept(frm, "pbGetSnoMed", "plantar")
            Assert.Equal("Plantar fasciitis (disorder)", CStr(grid(2, 5)))
            grid(2, 1) = True
            Dim texts = TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbUpdate").PerformClick(), DialogResult.Yes)
            Assert.Equal("Diagnosis updated", texts.Last)
        End Using
        Assert.Equal(3, TestSupport.Scalar("select count(*) from phys_exam_diagnosis b, visits a where a.visit_id = b.visit_id and patient_id = @p0 and diagnostic_id = 8 and snomed_ct_id = 202882003", pid))
    End Sub

    <Fact>
    Public Sub SnomedMappingRefusesATickedCodeWithoutConcept()
        ' This adds a code with no concept on the inactive case's visit. With all cases selected,
        ' it appears as the fourth grid row.
        TestSupport.Exec("insert into phys_exam_diagnosis (visit_id, diagnostic_id, sequence_no, row_version) values (@p0, 3, 2, 1)", v + 3)
        Using frm As New MassMaintSnoMed()
            frm.Show()
            Dim cmbCase = Ctl(Of ComboBox)(frm, "cmbCase")
            cmbCase.SelectedIndex = cmbCase.Items.Count - 1
            Dim grid = Ctl(Of C1FlexGrid)(frm, "fgSnomedToUpdate")
            Assert.Equal({"401.9", "723.1", "724.2", "M25.571"}, Column(grid, 2))
            grid(1, 1) = True
            grid(4, 1) = True
            ' Rows 1 and 4 are both ticked without a concept, so the update is refused. Diagnostic
            ' 10 keeps its null concept.
            Dim texts = TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbUpdate").PerformClick(), DialogResult.Yes)
            Assert.Equal("You have selected diagnosis codes to update but there is not a corresponding SNOMED code selected", texts.Last)
        End Using
        Assert.Null(TestSupport.Scalar("select snomed_ct_id from phys_exam_diagnosis where visit_id = @p0 and diagnostic_id = 10", v + 3))
    End Sub

End Class
