Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patientactivities
Imports Melralin.Solutions.swWindowControls

Public Class OrthoticsTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. StartDatabase
    ''' starts the server only on its first call, so all tests share one database and must not
    ''' assume that tables are empty.
    ''' </summary>
    Public Sub New()
        TestSupport.StartDatabase()
    End Sub

    ''' <summary>An order of type 1 by provider 1 at office 1, with two findings and the diagnosis codes given.</summary>
    Private Shared Function AddOrder(pid As Integer, description As String, examDt As Date, ParamArray diagnosticIds() As Integer) As Integer
        ' The id is one past the highest existing one because the shared database already holds
        ' orders from earlier tests. It is returned so callers can query the order row directly.
        Dim id As Integer = CInt(TestSupport.Scalar("select isnull(max(orthotic_id), 0) + 1 from patient_orthotics"))
        ' Every order gets both its exam and dispensing dates from examDt and exactly two
        ' findings, foot_rot_l and callus_2_r, which the exam printout test counts as two rows.
        ' Price, payment and prognosis are fixed so tests can read them back.
        TestSupport.Exec("insert into patient_orthotics (orthotic_id, patient_id, orthotic_type_id, description, provider_id, office_id, exam_dt, dispensing_dt, foot_rot_l, callus_2_r, exam_price, paid_in_full, prognosis) " &
                         "values (@p0, @p1, 1, @p2, 1, 1, @p3, @p3, 'Normal', 1, '120', 'Yes', 'Good')", id, pid, description, examDt)
        ' Each code gets sequence_no i + 1, so the first id passed is sequence 1. With no ids, no
        ' diagnosis rows are written.
        For i As Integer = 0 To diagnosticIds.Length - 1
            TestSupport.Exec("insert into patient_orthotics_diagnosis (patient_id, orthotic_id, diagnostic_id, sequence_no, row_version) values (@p0, @p1, @p2, @p3, 1)", pid, id, diagnosticIds(i), i + 1)
        Next
        Return id
    End Function

    ''' <summary>
    ''' Reads one row on a connection made from the global connection string. Fill opens and closes
    ''' the connection itself, and Rows(0) throws when nothing matched, so a missing saved order
    ''' fails the test here.
    ''' </summary>
    Private Shared Function Row(sql As String, ParamArray values() As Object) As DataRow
        Using cn As New SqlClient.SqlConnection(swglobals.gConnectionString)
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                ' Values bind by position as @p0, @p1 and so on, the same naming the TestSupport
                ' helpers use.
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim t As New DataTable()
            Call New SqlClient.SqlDataAdapter(cmd).Fill(t)
            Return t.Rows(0)
        End Using
    End Function

    ''' <summary>A mouse click on a cell, as the grid sees it (MouseRow/MouseCol, then Click).</summary>
    Private Shared Sub ClickCell(grid As C1FlexGrid, r As Integer, c As Integer)
        ' ColLeft and RowTop are reached through reflection because they are not public; they give
        ' the cell's top-left corner in grid pixels.
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' Two pixels are added so the point falls inside the cell rather than on its edge; a cell
        ' at left 50 and top 40 is hit at (52, 42).
        Dim x As Integer = CInt(GetType(C1FlexGrid).GetMethod("ColLeft", flags).Invoke(grid, {c})) + 2
        Dim y As Integer = CInt(GetType(C1FlexGrid).GetMethod("RowTop", flags).Invoke(grid, {r})) + 2
        ' The move must come first: it sets the grid's mouse row and column, which the click
        ' handler reads, because the click's EventArgs carry no position.
        GetType(Control).GetMethod("OnMouseMove", flags).Invoke(grid, {New MouseEventArgs(MouseButtons.None, 0, x, y, 0)})
        GetType(Control).GetMethod("OnClick", flags).Invoke(grid, {EventArgs.Empty})
    End Sub

    Private Shared Function PrintedText(list As PatientOrthotics, button As String) As String
        ' Row 1 is the first data row below the header, so an order is selected before the print
        ' button is pressed.
        Ctl(Of C1FlexGrid)(list, "fgOrthotics").Row = 1
        Ctl(Of Button)(list, button).PerformClick()
        ' Opened pumps messages so the viewer created by the click is in OpenForms, then takes the
        ' last one. Closing it after reading keeps later lookups from finding a stale viewer.
        Dim viewer As Form = Opened(Of SchedulerShared.ReportViewer)()
        Dim text As String = viewer.Controls("txtReport").Text
        viewer.Close()
        Return text
    End Function

    <Fact>
    Public Sub ListShowsOrdersNewestExamFirst()
        Dim pid As Integer = NewPatient("Olga", "Footman")
        ' The older order is inserted first, so the newer one topping the list shows the grid
        ' sorts by exam date descending, not by insertion order.
        AddOrder(pid, "Older pair", #1/5/2023#)
        AddOrder(pid, "Newer pair", #2/5/2024#)
        Using list As New PatientOrthotics()
            list.Show()
            Dim grid = Ctl(Of C1FlexGrid)(list, "fgOrthotics")
            Assert.Equal({"Newer pair", "Older pair"}, Column(grid, 1))
            ' Dates are compared as short date strings, so the test holds under any culture.
            Assert.Equal({#2/5/2024#.ToShortDateString, #1/5/2023#.ToShortDateString}, Column(grid, 2))
        End Using
    End Sub

    <Fact>
    Public Sub NewOrderSavesFindingsCodesPriceAndPrognosis()
        Dim pid As Integer = NewPatient("Olga", "Footman")
        Using list As New PatientOrthotics()
            list.Show()
            Ctl(Of Button)(list, "pbNew").PerformClick()
            Dim edit = Opened(Of PatientOrthoticsEdit)()
            ' The title shows the form is in add mode; the edit test checks the matching edit
            ' title.
            Assert.Equal("Add New Orthotic Order", edit.Text)
            Ctl(Of swComboBox)(edit, "cmbOrthoticType").SelectedValue = 2
            Ctl(Of TextBox)(edit, "txtDescription").Text = "Dress insoles"
            Ctl(Of swComboBox)(edit, "cmbProvider").SelectedValue = 2
            Ctl(Of swComboBox)(edit, "cmbOffice").SelectedValue = 1
            ' Each tab page is selected before its controls are set, following the path a user
            ' takes through the form.
            Dim tabs = Ctl(Of TabControl)(edit, "TabControl1")
            tabs.SelectedIndex = 1
            Ctl(Of swComboBox)(edit, "cmbFootRotL").SelectedValue = "External (out-toeing)"
            tabs.SelectedIndex = 2
            ' SwCheckBox15 is saved as callus_1_l, SwTextBox1 as leg_length_l, SwTextBox5 as
            ' exam_price and SwTextBox3 as misc_note, as the assertions below check.
            Ctl(Of CheckBox)(edit, "SwCheckBox15").Checked = True
            Ctl(Of TextBox)(edit, "SwTextBox1").Text = "2 cm"
            tabs.SelectedIndex = 3
            Ctl(Of swComboBox)(edit, "cmbAdductLeft").SelectedValue = "Hypermobile"
            tabs.SelectedIndex = 4
            Ctl(Of swComboBox)(edit, "cmbCategories").SelectedIndex = 1
            Dim available = Ctl(Of C1FlexGrid)(edit, "fgAvailableCodes")
            ' Category index 1 yields exactly these three codes in this order, so row 2 is M72.2,
            ' whose diagnostic id is 4.
            Assert.Equal({"M25.571", "M72.2", "M21.41"}, Column(available, 2))
            ' A click in column 1 moves the code to the selected list. A click in column 2 does
            ' nothing, as the code list test shows.
            ClickCell(available, 2, 1)
            tabs.SelectedIndex = 5
            Ctl(Of TextBox)(edit, "SwTextBox5").Text = "95"
            Ctl(Of swComboBox)(edit, "cmbPaidInFull").SelectedValue = "Yes"
            Ctl(Of swComboBox)(edit, "cmbPrognosisType").SelectedValue = "Good"
            Ctl(Of TextBox)(edit, "SwTextBox3").Text = "Wear daily"
            Ctl(Of Button)(edit, "swButtonSave").PerformClick()

            ' The patient is new, so this query finds only the order just saved.
            Dim saved As DataRow = Row("select * from patient_orthotics where patient_id = @p0", pid)
            ' Values are compared through ToString, so numeric ids match "2" whatever the column
            ' type, and the bit column reads as "True".
            Assert.Equal({"Dress insoles", "2", "2", "1"}, {saved("description"), saved("orthotic_type_id"), saved("provider_id"), saved("office_id")}.Select(Function(v) v.ToString()))
            Assert.Equal({"External (out-toeing)", "True", "2 cm", "Hypermobile"}, {saved("foot_rot_l"), saved("callus_1_l"), saved("leg_length_l"), saved("rom_ankle_adduct_l_vis")}.Select(Function(v) v.ToString()))
            Assert.Equal({"95", "Yes", "Good", "Wear daily"}, {saved("exam_price"), saved("paid_in_full"), saved("prognosis"), saved("misc_note")}.Select(Function(v) v.ToString()))
            ' No exam date was entered, yet the saved order carries today's date.
            Assert.Equal(Today, CDate(saved("exam_dt")).Date)
            ' The one code picked is stored with sequence 1 and diagnostic id 4, the id behind
            ' M72.2.
            Assert.Equal(4, CInt(TestSupport.Scalar("select diagnostic_id from patient_orthotics_diagnosis where patient_id = @p0 and sequence_no = 1", pid)))
            ' The list grid refreshes after the save and shows the new order without being
            ' reopened.
            Assert.Equal({"Dress insoles"}, Column(Ctl(Of C1FlexGrid)(list, "fgOrthotics"), 1))
        End Using
    End Sub

    <Fact>
    Public Sub EditChangesTheOrderAndRemovesACode()
        Dim pid As Integer = NewPatient("Olga", "Footman")
        ' Codes 4 and 5 are attached with sequences 1 and 2.
        Dim id As Integer = AddOrder(pid, "Running insoles", #3/1/2024#, 4, 5)
        Using list As New PatientOrthotics()
            list.Show()
            Ctl(Of C1FlexGrid)(list, "fgOrthotics").Row = 1
            Ctl(Of Button)(list, "pbEdit").PerformClick()
            Dim edit = Opened(Of PatientOrthoticsEdit)()
            Assert.Equal("Edit Existing Orthotic Order", edit.Text)
            Assert.Equal("Running insoles", Ctl(Of TextBox)(edit, "txtDescription").Text)
            Assert.Equal("Good", Ctl(Of swComboBox)(edit, "cmbPrognosisType").Text)
            Dim selected = Ctl(Of C1FlexGrid)(edit, "fgSelectedCodes")
            ' The selected grid lists id 5's code before id 4's, although id 4 has sequence 1, so
            ' the grid order does not follow sequence_no.
            Assert.Equal({"M21.41", "M72.2"}, Column(selected, 2))
            ' A click in column 1 of a selected row removes that code, here M21.41, leaving only
            ' id 4.
            ClickCell(selected, 1, 1)
            Assert.Equal({"M72.2"}, Column(selected, 2))
            Ctl(Of TextBox)(edit, "txtDescription").Text = "Running insoles, pair 2"
            ' cmbHeelL is saved as heel_pattern_l.
            Ctl(Of swComboBox)(edit, "cmbHeelL").SelectedValue = "Medial"
            Ctl(Of swComboBox)(edit, "cmbPrognosisType").SelectedValue = "Fair"
            Ctl(Of Button)(edit, "swButtonSave").PerformClick()

            Dim saved As DataRow = Row("select * from patient_orthotics where orthotic_id = @p0", id)
            Assert.Equal({"Running insoles, pair 2", "Medial", "Fair"}, {saved("description"), saved("heel_pattern_l"), saved("prognosis")}.Select(Function(v) v.ToString()))
            ' Removing the code deletes its diagnosis row, and the remaining code keeps sequence
            ' 1.
            Assert.Equal(1, CInt(TestSupport.Scalar("select count(*) from patient_orthotics_diagnosis where orthotic_id = @p0", id)))
            Assert.Equal(4, CInt(TestSupport.Scalar("select diagnostic_id from patient_orthotics_diagnosis where orthotic_id = @p0 and sequence_no = 1", id)))
            Assert.Equal({"Running insoles, pair 2"}, Column(Ctl(Of C1FlexGrid)(list, "fgOrthotics"), 1))
        End Using
    End Sub

    <Fact>
    Public Sub PrintOrderShowsTheOrderAndItsCodes()
        Dim pid As Integer = NewPatient("Olga", "Footman")
        AddOrder(pid, "Running insoles", #3/1/2024#, 4)
        Using list As New PatientOrthotics()
            list.Show()
            Dim text As String = PrintedText(list, "pbPrint")
            ' The order printout names the type, provider and office behind ids 1, and lists each
            ' code and its description separated by a tab.
            For Each part In {"Report: PatientOrthotics", "Patient: Olga Footman", "Running insoles", "Custom functional orthotic", "Carter, Anna", "Main Street Office", "M72.2" & vbTab & "Plantar fascial fibromatosis"}
                Assert.Contains(part, text)
            Next
            ' Findings appear only in the exam printout.
            Assert.DoesNotContain("Findings", text)
        End Using
    End Sub

    <Fact>
    Public Sub PrintExamAddsTheFindings()
        Dim pid As Integer = NewPatient("Olga", "Footman")
        AddOrder(pid, "Running insoles", #3/1/2024#, 4)
        Using list As New PatientOrthotics()
            list.Show()
            Dim text As String = PrintedText(list, "pbPrintExam")
            ' The exam printout lists each finding as column name, tab, value. The two findings
            ' written by AddOrder give the row count, and callus_2_r stored as 1 prints as True.
            For Each part In {"Report: PatientOrthoticsExam", "Running insoles", "M72.2", "Findings (2 rows)", "foot_rot_l" & vbTab & "Normal", "callus_2_r" & vbTab & "True"}
                Assert.Contains(part, text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NothingSelectedAsksForARow()
        ' The new patient has no orders, so the list has no data row to select.
        NewPatient("Olga", "Footman")
        Using list As New PatientOrthotics()
            list.Show()
            ' AnswerDialogs closes each message as it shows, so all three clicks run in turn and
            ' their messages are collected in order.
            Dim texts = TestSupport.AnswerDialogs(Sub()
                                                      Ctl(Of Button)(list, "pbEdit").PerformClick()
                                                      Ctl(Of Button)(list, "pbPrint").PerformClick()
                                                      Ctl(Of Button)(list, "pbPrintExam").PerformClick()
                                                  End Sub)
            ' Both print buttons give the same message.
            Assert.Equal({"Please choose a row before pressing Edit", "Please choose a row before pressing Print", "Please choose a row before pressing Print"}, texts)
            Assert.Empty(Application.OpenForms.OfType(Of PatientOrthoticsEdit)())
        End Using
    End Sub

    <Fact>
    Public Sub SaveWithoutTypeProviderOrDescriptionIsRefused()
        Dim pid As Integer = NewPatient("Olga", "Footman")
        ' The form is built directly with the patient id and 0, without going through the list.
        Using edit As New PatientOrthoticsEdit(pid, 0)
            edit.Show()
            Dim texts = TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(edit, "swButtonSave").PerformClick())
            ' The three missing fields are reported in one message, one per line, in the order
            ' Type, Provider, Description.
            Assert.Equal({"Please enter a value for the Type field." & vbCrLf & "Please enter a value for the Provider field." & vbCrLf & "Please enter a value for the Description field."}, texts)
            Assert.Equal(0, CInt(TestSupport.Scalar("select count(*) from patient_orthotics where patient_id = @p0", pid)))
            ' The form stays open after refusing, so the user can fill in the fields.
            Assert.False(edit.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub CodeListKeepsToIcd10AndAddsACodeOnce()
        Dim pid As Integer = NewPatient("Olga", "Footman")
        Using edit As New PatientOrthoticsEdit(pid, 0)
            edit.Show()
            Dim available = Ctl(Of C1FlexGrid)(edit, "fgAvailableCodes")
            Dim codes = Column(available, 2)
            Assert.Contains("M54.5", codes)
            ' Codes not in ICD-10 form, such as 724.2, are left out of the available list.
            Assert.DoesNotContain("724.2", codes)
            Dim selected = Ctl(Of C1FlexGrid)(edit, "fgSelectedCodes")
            ' A click in column 2 selects nothing.
            ClickCell(available, 1, 2)
            Assert.Empty(Column(selected, 2))
            ClickCell(available, 1, 1)
            ' The second click on the same code adds nothing, so the selected grid holds it once.
            ClickCell(available, 1, 1)
            ' codes(0) is the first visible row's code, which is row 1 as long as every row is
            ' visible.
            Assert.Equal({codes(0)}, Column(selected, 2))
        End Using
    End Sub

End Class
