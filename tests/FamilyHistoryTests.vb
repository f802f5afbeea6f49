Imports C1.Win.C1FlexGrid
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patientactivities

Public Class FamilyHistoryTests

    ''' <summary>
    ''' Each constant is a concept id written straight into patient_family_history; the grid texts
    ''' asserted below, such as "Mother (person)", are what the forms show for these ids.
    ''' </summary>
    Private Const Mother As Long = 72705000
    Private Const Father As Long = 66839005
    Private Const Hypertension As Long = 59621000
    Private Const Diabetes As Long = 44054006

    ''' <summary>
    ''' The database is started when each test class instance is built, before any row is seeded or
    ''' any form opens.
    ''' </summary>
    Public Sub New()
        TestSupport.StartDatabase()
    End Sub

    ''' <summary>
    ''' Arguments go in column order, so the condition fills snomed_ct_id and the relative fills
    ''' family_member_code, the reverse of the parameter list; row_version starts at 1.
    ''' </summary>
    Private Shared Sub AddHistory(patientId As Integer, member As Long, condition As Long, created As Date)
        TestSupport.Exec("insert into patient_family_history (patient_id, snomed_ct_id, family_member_code, create_dt, row_version) values (@p0, @p1, @p2, @p3, 1)", patientId, condition, member, created)
    End Sub

    <Fact>
    Public Sub ListShowsRelativeConditionAndCode()
        ' The form is built with no patient argument, so pid only serves to seed rows for the
        ' patient NewPatient has just set up.
        Dim pid As Integer = NewPatient()
        AddHistory(pid, Mother, Hypertension, #1/5/2020#)
        AddHistory(pid, Father, Diabetes, #1/6/2020#)
        Using frm As New FamilyHistory()
            frm.Show()
            Dim grid = Ctl(Of C1FlexGrid)(frm, "fgFamilyHistory")
            ' In the list grid, column 1 holds the relative's description, column 2 the
            ' condition's description and column 3 the raw condition id as text; rows are expected
            ' Mother first, which is also create_dt order.
            Assert.Equal({"Mother (person)", "Father (person)"}, Column(grid, 1))
            Assert.Equal({"Essential hypertension (disorder)", "Diabetes mellitus type 2 (disorder)"}, Column(grid, 2))
            Assert.Equal({Hypertension.ToString, Diabetes.ToString}, Column(grid, 3))
        End Using
    End Sub

    <Fact>
    Public Sub AddPutsOneRowPerTickedRelative()
        ' The returned id is not needed, because the edit form is also built without a patient
        ' argument.
        NewPatient()
        Using edit As New FamilyHistoryEdit()
            edit.Show()
            ' The search text "diabetes" must resolve to the Diabetes concept, since column 3 of
            ' both added rows is expected to hold its id.
            PickConcept(edit, "GetSnomed", "diabetes")
            Ctl(Of CheckBox)(edit, "cbMother").Checked = True
            Ctl(Of CheckBox)(edit, "cbSon").Checked = True
            ' A single Add click turns each ticked box into its own row, all carrying the one
            ' picked condition.
            Ctl(Of Button)(edit, "pbAdd").PerformClick()
            Dim grid = Ctl(Of C1FlexGrid)(edit, "fgFamilyHistory")
            ' Rows come in the form's control order (Son before Mother).
            Assert.Equal({"65616008", Mother.ToString}, Column(grid, 0))
            ' In the edit grid, column 1 holds the bare relative name without the "(person)"
            ' wording of the list grid, and column 0 holds the relative's code.
            Assert.Equal({"Son", "Mother"}, Column(grid, 1))
            Assert.Equal({Diabetes.ToString, Diabetes.ToString}, Column(grid, 3))
            ' Add clears the ticks, so a later Add needs the relatives ticked again.
            Assert.False(Ctl(Of CheckBox)(edit, "cbMother").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub SaveReplacesTheSetWritesAuditsAndRefreshesTheList()
        Dim pid As Integer = NewPatient()
        AddHistory(pid, Mother, Hypertension, #3/1/2019#)
        AddHistory(pid, Father, Diabetes, #3/2/2019#)
        Using list As New FamilyHistory()
            list.Show()
            Ctl(Of Button)(list, "pbManage").PerformClick()
            ' The test holds no reference to the form pbManage opened, so it is found in
            ' OpenForms; Single fails if none or more than one is open.
            Dim edit As Form = Application.OpenForms.OfType(Of FamilyHistoryEdit)().Single()
            Dim grid = Ctl(Of C1FlexGrid)(edit, "fgFamilyHistory")
            ' Column lists data values from index 0, while grid row 0 is the header, hence the +1;
            ' if Father were the first value, IndexOf gives 0 and row 1 is selected.
            grid.Row = Column(grid, 1).IndexOf("Father (person)") + 1
            Ctl(Of Button)(edit, "pbRemove").PerformClick()
            PickConcept(edit, "GetSnomed", "hypertension")
            Ctl(Of CheckBox)(edit, "cbSister").Checked = True
            Ctl(Of Button)(edit, "pbAdd").PerformClick()
            ' Before Save the edited set is Mother (kept), Father (removed) and Sister (added);
            ' the assertions check that this whole set is written.
            Ctl(Of Button)(edit, "swButtonSave").PerformClick()

            ' Save also closes and disposes the edit form.
            Assert.True(edit.IsDisposed)
            Assert.Equal(2, CInt(TestSupport.Scalar("select count(*) from patient_family_history where patient_id = @p0", pid)))
            ' The kept Mother row still carries the create_dt seeded above, so saving must not
            ' rewrite rows that were left alone.
            Assert.Equal(#3/1/2019#, CDate(TestSupport.Scalar("select create_dt from patient_family_history where patient_id = @p0 and family_member_code = @p1", pid, Mother)))
            ' Audit text is "relative: condition description id"; additions go to current_version
            ' under 'Add Family History' with the bare relative name, removals to original_version
            ' under 'Remove Family History' with the stored "(person)" description.
            Assert.Equal("Sister: Essential hypertension (disorder) " & Hypertension, TestSupport.Scalar("select current_version from audit_log where patient_id = @p0 and column_name = 'Add Family History'", pid))
            Assert.Equal("Father (person): Diabetes mellitus type 2 (disorder) " & Diabetes, TestSupport.Scalar("select original_version from audit_log where patient_id = @p0 and column_name = 'Remove Family History'", pid))
            ' The list form's grid shows the new set without being reopened.
            Assert.Equal({"Mother (person)", "Sister (person)"}, Column(Ctl(Of C1FlexGrid)(list, "fgFamilyHistory"), 1))
        End Using
    End Sub

    <Fact>
    Public Sub AddNeedsAConditionAndARelative()
        NewPatient()
        Using edit As New FamilyHistoryEdit()
            edit.Show()
            Dim grid = Ctl(Of C1FlexGrid)(edit, "fgFamilyHistory")
            ' A cancelled look-up leaves no condition: Add refuses.
            TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(edit, "GetSnomed").PerformClick(), DialogResult.Cancel)
            Ctl(Of CheckBox)(edit, "cbMother").Checked = True
            ' With Mother ticked but no condition chosen, Add shows exactly one message.
            Dim messages = TestSupport.AnswerDialogs(Sub() Ctl(Of Button)(edit, "pbAdd").PerformClick())
            Assert.Equal({"Please select a SNOMED code before trying to add Family History"}, messages)
            ' A count of 1 is the header row alone, so nothing was added.
            Assert.Equal(1, grid.Rows.Count)
            ' A condition with no relative ticked adds nothing.
            Ctl(Of CheckBox)(edit, "cbMother").Checked = False
            PickConcept(edit, "GetSnomed", "hypertension")
            Ctl(Of Button)(edit, "pbAdd").PerformClick()
            ' Still only the header row: a condition alone does not make a row.
            Assert.Equal(1, grid.Rows.Count)
        End Using
    End Sub

End Class
