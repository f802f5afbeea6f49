' Lets a user add or remove diagnosis codes on many visits of the current patient in one step.
' LoadComplete fills the category list, then the case list (which selects a case and so loads that
' case's visits), then the grid of active codes. The filter controls re-run the code query on
' every change. The Add and Remove buttons read the checked grid rows and checked visit items,
' then insert, renumber or delete rows in phys_exam_diagnosis, writing an audit entry per change.
' Several ArrayLists run parallel to combo and list indexes, mapping a selected position back to a
' database id.
Imports Melralin.Solutions.swWindowControls
Imports Melralin.Solutions.swdbhelper
Imports Melralin.Solutions.swfrmStandard
Imports Melralin.Solutions.swCwGlobals
Imports C1.Win.C1FlexGrid
Imports melralin.solutions.globals
Public Class MassMaintDiagnosis
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    ''' <summary>
    ''' Category ids in the same order as cmbCategories items, so CategoryId(SelectedIndex) is the
    ''' id of the shown category. The trailing blank item has no entry here.
    ''' </summary>
    Dim CategoryId As New ArrayList
    ''' <summary>
    ''' One audit record: the column label plus the before and after text passed to AuditInsert.
    ''' </summary>
    Private Structure StructAudits
        Dim OriginalValue As String
        Dim CurrentValue As String
        Dim Column As String
    End Structure

    ''' <summary>
    ''' Holds StructAudits records that PerformAudits writes out with action "M".
    ''' </summary>
    Dim PlanAudit As New ArrayList
    ''' <summary>
    ''' Pipe-separated choices for the position column's drop-down, giving positions 1 to 10. The
    ''' arrays in pbAdd_Click are sized for these.
    ''' </summary>
    Dim DiagCount As String = "1|2|3|4|5|6|7|8|9|10|"
    Dim _CaseId As New ArrayList    '// lists for case combo
    Dim _CaseProviderId As New ArrayList
    ''' <summary>
    ''' Visit dates and ids, parallel to the items of cmbVisits and lvVisits as filled by
    ''' LoadVisits. The blank combo item added last has no entry.
    ''' </summary>
    Dim _VisitDateTable As New ArrayList, _VisitIdTable As New ArrayList

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Loads categories before cases. Selecting a case fires the case handler, which queries codes
    ''' and may index CategoryId.
    ''' </summary>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        fgAvailableCodes.Styles.EmptyArea.BackColor = System.Drawing.Color.White

        LoadCategories()
        ' Also triggers LoadVisits and a code query through cmbCase_SelectedIndexChanged when the
        ' selection is set.
        loadCaseCombo()
        PopulateAvailableCodes()

        cmbCategories.SelectedValue = "-1"
        rbTop.Checked = True

    End Function

    ''' <summary>
    ''' Builds the case drop-down for the current patient, filling _CaseId and _CaseProviderId in
    ''' step with the combo items. When the inactive box is clear, cases whose status is 'InActive'
    ''' are left out.
    ''' </summary>
    Private Sub loadCaseCombo()

        Dim sql As String
        Dim sDesc, sDescExt, sDescTot As String
        Dim rdrCases, rdrCaseType As SqlClient.SqlDataReader
        Dim iIndex As Integer = 0, iCurrent As Integer
        Dim bIncludeInactive As Boolean

        cmbCase.Items.Clear()
        Me._CaseId.Clear()
        Me._CaseProviderId.Clear()

        bIncludeInactive = cbIncludeInactive.Checked

        If bIncludeInactive Then
            ' The *= joins are SQL Server outer joins, so a case with no type, no external type or
            ' no visits still appears. The grouping with min(visit_date) collapses the visits to
            ' one row per case.
            sql = "select a.case_id, b.description case_desc, " & _
                    "c.description ext_desc, a.ext_case_type_id, provider_id, a.case_description, " & _
                    "min(d.visit_date) visit_date  " & _
                    "from cases a, case_type b, external_case_type c, visits d  " & _
                    "where a.patient_id = " & swglobals.gnCurrentPatientId.ToString & _
                    " and a.case_type_id *= b.case_type_id and " & _
                    "a.ext_case_type_id *= c.ext_case_type_id and a.case_id *= d.case_id " & _
                    "group by a.case_id, b.description, c.description, " & _
                    "a.ext_case_type_id, provider_id, a.case_description " & _
                    "order by 1 desc"
        Else
            sql = "select a.case_id, b.description case_desc, " & _
                    "c.description ext_desc, a.ext_case_type_id, provider_id, a.case_description, " & _
                    "min(d.visit_date) visit_date  " & _
                    "from cases a, case_type b, external_case_type c, visits d  " & _
                    "where a.patient_id = " & swglobals.gnCurrentPatientId.ToString & _
                    " and a.case_type_id *= b.case_type_id and " & _
                    "a.ext_case_type_id *= c.ext_case_type_id and a.case_id *= d.case_id " & _
                    "and (a.status is null or a.status != 'InActive') " & _
                    " group by a.case_id, b.description, c.description, " & _
                    "a.ext_case_type_id, provider_id, a.case_description " & _
                    "order by 1 desc"
        End If

        rdrCases = dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, sql)

        While rdrCases.Read
            _CaseId.Add(rdrCases("case_id"))
            _CaseProviderId.Add(intNullToEmpty(rdrCases("provider_id")))
            sDesc = sNullToEmpty(rdrCases("case_desc"))
            sDescExt = sNullToEmpty(rdrCases("ext_desc"))

            ' Column 3 is ext_case_type_id. When it is present, a mapped external description, if
            ' found, replaces the one from the outer join.
            If Not rdrCases.IsDBNull(3) Then
                sql = "select description from external_case_type_map a, external_case_type b where a.external_case_type_id = " & rdrCases("ext_case_type_id").ToString & " and a.case_type_id = b.ext_case_type_id"
                ' Uses the second connection because rdrCases is still reading on the first.
                rdrCaseType = dbHelper.ExecuteReader(swglobals.gDBConnection2, CommandType.Text, sql)
                If rdrCaseType.Read Then    'CONNECTION 2 NEEDED
                    sDescExt = rdrCaseType.Item(0).ToString
                End If
                rdrCaseType.Close()
            End If

            ' With gRunningQuixote set, the label is the external description plus " - " and the
            ' case type, unless the type is empty or "Unknown Type". For example, "X" and "Y" give
            ' "X - Y". Otherwise, the free-text case description wins over the type name.
            If swglobals.gRunningQuixote Then
                sDescTot = sDescExt
                If Not sDesc = "" And Not sDesc.Trim = "Unknown Type" Then sDescTot &= " - " & sDesc
            Else
                If sNullToEmpty(rdrCases("case_description")) <> "" Then
                    sDescTot = sNullToEmpty(rdrCases("case_description"))
                Else
                    sDescTot = sDesc
                End If
            End If

            ' Cases with no visits yield a null min(visit_date), which dtNullToEmpty turns into
            ' Date.MinValue, so no first-visit text is added.
            If dtNullToEmpty(rdrCases("visit_date")) <> Date.MinValue Then
                sDescTot &= ",  First Visit: " & CStr(rdrCases("visit_date"))
            End If

            cmbCase.Items.Add(sDescTot)

            ' iCurrent starts at 0, so if the global current case is not found, the newest case
            ' (first row, by descending id) is selected.
            If gnCurrentCaseId = rdrCases.GetInt32(0) Then iCurrent = iIndex

            iIndex += 1
        End While

        rdrCases.Close()

        ' The blank entry means no case filter. Its id of 0 keeps _CaseId aligned with the combo
        ' so audit calls can index it.
        cmbCase.Items.Add("")
        _CaseId.Add(0)    ' the blank item (all cases) audits as case 0

        cmbCase.SelectedIndex = iCurrent

    End Sub

    ''' <summary>
    ''' Refills the code grid. Columns are 0 id, 1 selection check, 2 code, 3 description, 4 chosen
    ''' position, 5 SNOMED id, 6 onset date. Each active filter adds a condition: category,
    ''' description text, code prefix, external id when gInPhaseEnabled, and presence on the chosen
    ''' visit.
    ''' </summary>
    Private Sub PopulateAvailableCodes()

        Dim row As Row
        Dim rdr As SqlClient.SqlDataReader
        Dim sql As String
        Dim onset As DateTime

        Dim SnoMed As Long

        ' Removes every row but row 0, which holds the grid headings.
        fgAvailableCodes.Rows.RemoveRange(1, fgAvailableCodes.Rows.Count - 1)

        If cmbCategories.Text <> "" Then
            sql = "select diagnostic_id, code, code code_decimal,  description, category, snomed_ct_id "
            sql = sql & " from diagnostic_codes a, categories_mapping b "
            sql = sql & " where a.status = 'Active' "
            ' Only reached with a non-blank category, so SelectedIndex points inside CategoryId.
            sql = sql & "and b.mapped_id = a.diagnostic_id and b.cat_type = 'Diagnosis' and b.category_id = " & CategoryId(cmbCategories.SelectedIndex).ToString()
        Else
            sql = "select diagnostic_id, code, code code_decimal,  description, category, snomed_ct_id "
            sql = sql & " from diagnostic_codes a "
            sql = sql & " where a.status = 'Active' "
        End If
        If Not (txtContains.Text = "") Then
            ' Doubling each apostrophe keeps quotes typed by the user as literal characters inside
            ' the SQL string.
            sql = sql & " and description like '%" & txtContains.Text.Replace("'", "''") & "%' "
        End If
        If Not (txtIcdCode.Text = "") Then
            sql = sql & " and code like '" & txtIcdCode.Text.Replace("'", "''") & "%' "
        End If
        If gInPhaseEnabled Then
            sql = sql & " and external_diagnostic_id is not null and external_diagnostic_id != '' "
        End If
        If cmbVisits.Text <> "" Then
            ' The visit filter limits the grid to codes already recorded on that visit. This is
            ' how the screen shows what a visit already has.
            sql = sql & " and diagnostic_id in (select diagnostic_id from phys_exam_diagnosis where visit_id = " & _VisitIdTable(cmbVisits.SelectedIndex).ToString & ") "
        End If
        If cmbCategories.Text <> "" Then
            ' With a category, codes follow the mapping's sequence_no. Otherwise "order by 3"
            ' sorts on the code_decimal alias, which is the code.
            sql = sql & " order by sequence_no"
        Else
            sql = sql & " order by 3"
        End If
        rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sql)
        While rdr.Read
            row = fgAvailableCodes.Rows.Add
            fgAvailableCodes.Item(row.Index, 0) = intNullToEmpty(rdr("diagnostic_id")).ToString
            fgAvailableCodes(row.Index, 2) = sNullToEmpty(rdr("code"))
            fgAvailableCodes(row.Index, 3) = sNullToEmpty(rdr("description"))
            fgAvailableCodes(row.Index, 5) = bigintNullToEmpty(rdr("snomed_ct_id"))
            ' Date.MinValue marks "no onset". pbAdd_Click turns it into SQL null.
            fgAvailableCodes(row.Index, 6) = Date.MinValue

            If cmbVisits.Text <> "" Then
                SnoMed = 0
                onset = Date.MinValue
                ' Replaces the code's default SNOMED id and onset with the values stored on the
                ' selected visit, when that visit has them.
                Call GetVisitData(CInt(_VisitIdTable(cmbVisits.SelectedIndex)), intNullToEmpty(rdr("diagnostic_id")), SnoMed, onset)
                If SnoMed > 0 Then
                    fgAvailableCodes(row.Index, 5) = SnoMed
                End If
                If onset <> Date.MinValue Then
                    fgAvailableCodes(row.Index, 6) = onset
                End If
            End If
        End While
        rdr.Close()

    End Sub

    Private Sub cmbCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategories.SelectedIndexChanged
        PopulateAvailableCodes()
    End Sub

    Private Sub txtContains_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContains.KeyUp
        PopulateAvailableCodes()
    End Sub

    Private Sub txtIcdCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIcdCode.KeyUp
        PopulateAvailableCodes()
    End Sub

    ''' <summary>
    ''' Fills cmbCategories and CategoryId with diagnosis categories in sequence order, then a blank
    ''' item meaning "all codes".
    ''' </summary>
    Private Sub LoadCategories()

        Dim Sql As String
        Dim rdr As SqlClient.SqlDataReader
        Dim i As Integer
        Dim j As Integer = -1

        Sql = "select category_id, description from categories where cat_type = 'Diagnosis' order by sequence_no"
        rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, Sql)
        While rdr.Read
            CategoryId.Add(rdr(0))
            cmbCategories.Items.Add(sNullToEmpty(rdr(1)))
            ' j ends as the list index of gDefaultDiagnosisCategoryId, or stays -1 when that
            ' category is absent or no default is set.
            If gDefaultDiagnosisCategoryId > 0 Then
                If gDefaultDiagnosisCategoryId = intNullToEmpty(rdr(0)) Then
                    j = i
                End If
            End If
            i += 1
        End While
        rdr.Close()
        cmbCategories.Items.Add("")

    End Sub

    ''' <summary>
    ''' Returns a code's external_diagnostic_id as text, or "0" when the column is null.
    ''' </summary>
    Private Function GetExternalDiagnosticId(ByVal DiagnosticId As String) As String

        Dim rdr As SqlClient.SqlDataReader
        Dim sql As String

        sql = "select external_diagnostic_id " & _
                    "from diagnostic_codes " & _
                    "where diagnostic_id = " & DiagnosticId
        rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sql)
        rdr.Read()

        If Not rdr.IsDBNull(0) Then
            GetExternalDiagnosticId = rdr.Item(0).ToString
        Else
            GetExternalDiagnosticId = "0"
        End If

        rdr.Close()

    End Function

    ''' <summary>
    ''' Writes every queued PlanAudit record against the global patient, case and visit, with action
    ''' "M" and table "visits".
    ''' </summary>
    Private Sub PerformAudits()

        Dim i As Integer
        Dim Audit As New StructAudits


        For i = 0 To PlanAudit.Count - 1
            Audit = PlanAudit.Item(i)
            Call AuditInsert(Me.ZScreenId, gnCurrentPatientId, gnCurrentCaseId, gnCurrentVisitId, Audit.OriginalValue, Audit.CurrentValue, "visits", Audit.Column, "M")
        Next

    End Sub

    Private Sub cbIncludeInactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIncludeInactive.CheckedChanged
        loadCaseCombo()
    End Sub

    ''' <summary>
    ''' A new case changes the visit list, and the code grid's visit filter depends on it, so both
    ''' are reloaded in this order.
    ''' </summary>
    Private Sub cmbCase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCase.SelectedIndexChanged
        LoadVisits()
        PopulateAvailableCodes()
    End Sub

    ''' <summary>
    ''' Lists the current patient's visits, newest first, limited to the selected case unless the
    ''' blank case is chosen. The same text goes to cmbVisits (the grid filter) and lvVisits (the
    ''' checkable targets).
    ''' </summary>
    Private Sub LoadVisits()

        Dim rdr As SqlClient.SqlDataReader
        Dim Sql As String
        Dim Index As Integer = 0
        Dim Lvi As ListViewItem
        Dim Locked As Boolean
        Dim Days As Integer

        cmbVisits.Items.Clear()
        lvVisits.Items.Clear()
        _VisitDateTable.Clear()
        _VisitIdTable.Clear()

        Sql = "select visit_date, visit_id, description, locked from visits a, visit_type b where patient_id = " & gnCurrentPatientId.ToString & " and a.visit_type_id = b.visit_type_id "

        If cmbCase.Text <> "" Then
            Sql = Sql & " and case_id = " & _CaseId(cmbCase.SelectedIndex).ToString
        End If
        Sql = Sql & " order by visit_date desc, visit_id desc"

        rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, Sql)
        While rdr.Read

            Locked = False
            ' These lists share indexes with lvVisits items, which the buttons use to turn a
            ' checked item into a visit id.
            _VisitDateTable.Add(rdr.Item("visit_date"))
            _VisitIdTable.Add(rdr.Item("visit_id"))
            cmbVisits.Items.Add(CStr(rdr.Item("visit_date")) & " - " & sNullToEmpty(rdr.Item("description")))
            Lvi = New ListViewItem(CStr(rdr.Item("visit_date")) & " - " & sNullToEmpty(rdr.Item("description")))

            ' A visit counts as locked when its locked flag is "Y", or when the WorkingDays count
            ' from its date to today exceeds gNotesLockingNoDays. For example, with a limit of 5,
            ' a visit 8 working days old is locked. The salmon colour is the only lock marker the
            ' buttons later test.
            If gLockedNotesEnabled Then
                If sNullToEmpty(rdr("locked")) = "Y" Then Locked = True
                If gNotesLockingNoDays > 0 Then
                    Days = WorkingDays(dtNullToEmpty(rdr("visit_date")), Today.Date)
                    If Days > gNotesLockingNoDays Then Locked = True
                End If
                If Locked Then Lvi.BackColor = Color.LightSalmon
            End If

            lvVisits.Items.Add(Lvi)

        End While
        rdr.Close()
        cmbVisits.Items.Add("")

    End Sub

    Private Sub cmbVisits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVisits.SelectedIndexChanged
        PopulateAvailableCodes()
    End Sub

    ''' <summary>
    ''' Only the position column (4) gets the 1–10 drop-down. Clearing ComboList for other columns
    ''' keeps them from showing it.
    ''' </summary>
    Private Sub fgAvailableCodes_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgAvailableCodes.BeforeEdit
        If e.Col = 4 Then fgAvailableCodes.ComboList = DiagCount Else fgAvailableCodes.ComboList = ""
    End Sub

    ''' <summary>
    ''' Adds the checked codes to every checked, unlocked visit, skipping any code the visit already
    ''' has. Positions from column 4 fill slots 0..9 of the parallel arrays. Onset values are
    ''' pre-formatted as quoted SQL literals or "null".
    ''' </summary>
    Private Sub pbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAdd.Click

        Dim row As Row
        Dim Audit As StructAudits
        Dim ValidCodes As Boolean = True
        Dim Sql As String
        Dim i, l As Integer

        ' Bounds of 10 give eleven slots. Positions 1–10 use slots 0–9.
        Dim ArrDiagnosisId(10), ListPosition(10), SnoMed(10) As String
        Dim DiagnosisId As String, SnoMedId As String = ""
        Dim ArrOnsetDate(10) As String
        Dim rdr As SqlClient.SqlDataReader
        Dim Lvi As ListViewItem
        Dim VisitId As String

        Dim DiagnosisIdMain As String = ""
        Dim OnsetMain As String = ""

        If MessageBox.Show("Are you sure you wish to ADD the selected diagnosis to the selected visits?", "Mass Diagnosis Validation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            For Each row In fgAvailableCodes.Rows
                ' A code with no position is written to slot 0 and DiagnosisIdMain. This matters
                ' only when it is the sole selection, since several codes must all carry
                ' positions.
                If row.Item(1) = True Then
                    l += 1
                    If row.Item(4) <> "" Then
                        ArrDiagnosisId(CInt(row(4)) - 1) = row.Item(0).ToString
                        ListPosition(CInt(row(4)) - 1) = row.Item(2).ToString & " - " & row.Item(3).ToString
                        SnoMed(CInt(row(4)) - 1) = row(5).ToString
                        If IsDate(row(6)) Then
                            If row(6) <> Date.MinValue Then
                                ArrOnsetDate(CInt(row(4)) - 1) = "'" & row(6).ToString & "'"
                            Else
                                ArrOnsetDate(CInt(row(4)) - 1) = "null"
                            End If
                        Else
                            ArrOnsetDate(CInt(row(4)) - 1) = "null"
                        End If
                        DiagnosisIdMain = row.Item(0).ToString
                    Else
                        DiagnosisIdMain = row.Item(0).ToString
                        ListPosition(0) = row.Item(2).ToString & " - " & row.Item(3).ToString
                        SnoMed(0) = row(5).ToString
                        If IsDate(row(6)) Then
                            If row(6) <> Date.MinValue Then
                                ArrOnsetDate(0) = "'" & row(6).ToString & "'"
                            Else
                                ArrOnsetDate(0) = "null"
                            End If
                        Else
                            ArrOnsetDate(0) = "null"
                        End If
                    End If
                End If
            Next

            ' A single code given a position other than 1 is read from slot 0 below.
            If l = 1 And ArrOnsetDate(0) Is Nothing Then
                i = Array.IndexOf(ArrDiagnosisId, DiagnosisIdMain)
                SnoMed(0) = SnoMed(i) : ArrOnsetDate(0) = ArrOnsetDate(i) : ListPosition(0) = ListPosition(i)
            End If
            If l = 0 Then  '// no diagnosis selected
                MessageBox.Show("Please select at least one diagnosis to add to visits.")
                Exit Sub
            ElseIf l > 1 Then
                For i = 0 To l - 1
                    If ArrDiagnosisId(i) = "" Then
                        ValidCodes = False
                        i = l
                    End If
                Next
            End If

            If Not ValidCodes Then
                MessageBox.Show("Please select the position for each diagnosis being added and number sequentially.")
                Exit Sub
            End If

            ValidCodes = False
            For Each Lvi In lvVisits.Items
                If Lvi.Checked Then ValidCodes = True
            Next

            If Not ValidCodes Then
                MessageBox.Show("Please select at least one visit to add diagnosis to.")
                Exit Sub
            End If

            For Each Lvi In lvVisits.Items
                If Lvi.Checked And Lvi.BackColor <> Color.LightSalmon Then  '// no colour is locked
                    VisitId = _VisitIdTable(Lvi.Index).ToString

                    ' Top insertion walks positions from last to first. Each new code is inserted
                    ' at sequence 1 after every existing row moves down one. For example, three
                    ' codes are inserted as 3, then 2, then 1, ending in order 1, 2, 3 above the
                    ' visit's earlier diagnoses.
                    If rbTop.Checked = True Then  '// adding from top to bottom
                        For i = l To 1 Step -1
                            Dim Order As Integer = 0
                            If l > 1 Then
                                DiagnosisId = ArrDiagnosisId(i - 1)
                                Audit.CurrentValue = ListPosition(i - 1)
                                SnoMedId = SnoMed(i - 1)
                                OnsetMain = ArrOnsetDate(i - 1)
                            Else
                                DiagnosisId = DiagnosisIdMain
                                SnoMedId = SnoMed(0)
                                OnsetMain = ArrOnsetDate(0)
                                Audit.CurrentValue = ListPosition(0)
                            End If

                            Sql = "select sequence_no from phys_exam_diagnosis where visit_id = " & VisitId & " and diagnostic_id = " & DiagnosisId
                            rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, Sql)
                            ' A non-zero sequence_no means the code is already on this visit, so
                            ' it is skipped and not audited.
                            If rdr.Read Then
                                Order = rdr.GetInt16(0)
                            End If
                            rdr.Close()

                            If Order = 0 Then
                                ' Frees sequence 1 on this visit before the insert takes it.
                                Sql = "update phys_exam_diagnosis set sequence_no = sequence_no + 1 where visit_id = " & VisitId
                                dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, Sql)
                                ' A SNOMED id of "0" or empty is stored as SQL null, not as zero.
                                If SnoMedId = "0" Or SnoMedId = "" Then
                                    SnoMedId = "null"
                                End If
                                Sql = "insert into phys_exam_diagnosis (visit_id, diagnostic_id, sequence_no, row_version,snomed_ct_id,onset_dt) values (" & VisitId & "," & DiagnosisId & ",1,1," & SnoMedId & "," & OnsetMain & ")"
                                dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, Sql)

                                Audit.Column = "Add Diagnosis Mass Maintenance"
                                Audit.OriginalValue = ""
                                ' The audit uses the case chosen in cmbCase (0 for the blank
                                ' case), not the global current case, and action "C".
                                Call AuditInsert(Me.ZScreenId, gnCurrentPatientId, CInt(_CaseId(cmbCase.SelectedIndex)), CInt(VisitId), Audit.OriginalValue, Audit.CurrentValue, "visits", Audit.Column, "C")
                            End If
                        Next
                    Else    '// else appending to bottom
                        ' Bottom insertion walks positions in order and appends each code after
                        ' the visit's current highest sequence_no.
                        For i = 0 To l - 1
                            Dim Order As Integer = 0
                            If l > 1 Then
                                DiagnosisId = ArrDiagnosisId(i)
                                SnoMedId = SnoMed(i)
                                OnsetMain = ArrOnsetDate(i)
                                Audit.CurrentValue = ListPosition(i)
                            Else
                                DiagnosisId = DiagnosisIdMain
                                SnoMedId = SnoMed(0)
                                OnsetMain = ArrOnsetDate(0)
                                Audit.CurrentValue = ListPosition(0)
                            End If

                            Sql = "select sequence_no from phys_exam_diagnosis where visit_id = " & VisitId & " and diagnostic_id = " & DiagnosisId
                            rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, Sql)
                            If rdr.Read Then
                                Order = rdr.GetInt16(0)
                            End If
                            rdr.Close()

                            If Order = 0 Then
                                ' On a visit with no diagnoses, max() returns null and Order stays
                                ' 0, so the first appended code gets sequence 1.
                                Sql = "select max(sequence_no) from phys_exam_diagnosis where visit_id = " & VisitId
                                rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, Sql)
                                If rdr.Read Then
                                    If Not rdr.IsDBNull(0) Then
                                        Order = rdr.GetInt16(0)
                                    End If
                                End If
                                rdr.Close()
                                If SnoMedId = "0" Or SnoMedId = "" Then
                                    SnoMedId = "null"
                                End If
                                Order += 1
                                Sql = "insert into phys_exam_diagnosis (visit_id, diagnostic_id, sequence_no, row_version,snomed_ct_id,onset_dt) values (" & VisitId & "," & DiagnosisId & "," & Order.ToString & ",1," & SnoMedId & "," & OnsetMain & ")"
                                dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, Sql)

                                Audit.Column = "Add Diagnosis Mass Maintenance"
                                Audit.OriginalValue = ""
                                Call AuditInsert(Me.ZScreenId, gnCurrentPatientId, CInt(_CaseId(cmbCase.SelectedIndex)), CInt(VisitId), Audit.OriginalValue, Audit.CurrentValue, "visits", Audit.Column, "C")
                            End If
                        Next
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removes the checked codes from every checked, unlocked visit after two confirmations. Column
    ''' 4 positions are ignored. Each removal closes the gap in that visit's sequence numbers and is
    ''' audited with action "D".
    ''' </summary>
    Private Sub pbRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRemove.Click

        Dim row As Row
        Dim Audit As StructAudits
        Dim Sql As String
        Dim i As Integer
        Dim rdr As SqlClient.SqlDataReader

        Dim ValidCodes As Boolean = True
        Dim ArrDiagnosisId(10), ListPosition(10) As String
        Dim DiagnosisId As String
        Dim order As Integer
        Dim Lvi As ListViewItem
        Dim VisitId As String

        If MessageBox.Show("Are you sure you wish to REMOVE the selected diagnosis from the selected visits?", "Mass Diagnosis Validation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            If MessageBox.Show("WARNING: You are about to REMOVE the selected diagnosis from the selected visits! Do you wish to continue", "Mass Diagnosis Validation", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then

                For Each row In fgAvailableCodes.Rows 'GET AVAILABLE CODES TO BE REMOVED FROM VISIT LIST
                    If row.Item(1) = True Then
                        ' Checked codes fill slots from 0 in grid order. i ends as their count.
                        ArrDiagnosisId(i) = row.Item(0).ToString
                        ListPosition(i) = row.Item(2).ToString & " - " & row.Item(3).ToString
                        i += 1
                    End If
                Next
                If i = 0 Then
                    MessageBox.Show("Please select at least one diagnosis to remove from visits.")
                    Exit Sub
                End If

                ValidCodes = False
                For Each Lvi In lvVisits.Items
                    If Lvi.Checked Then ValidCodes = True
                Next

                If Not ValidCodes Then
                    MessageBox.Show("Please select at least one visit to remove diagnosis from.")
                    Exit Sub
                End If


                For Each Lvi In lvVisits.Items
                    If Lvi.Checked And Lvi.BackColor <> Color.LightSalmon Then  '// no colour is locked
                        VisitId = _VisitIdTable(Lvi.Index).ToString

                        For l As Integer = 0 To i - 1
                            order = 0
                            DiagnosisId = ArrDiagnosisId(l)
                            ''REMOVE
                            Sql = "select sequence_no from phys_exam_diagnosis where visit_id = " & VisitId & " and diagnostic_id = " & DiagnosisId
                            rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, Sql)
                            If rdr.Read Then
                                order = rdr.GetInt16(0)
                            End If
                            rdr.Close()
                            ' A zero order means the visit lacks this code, so nothing is changed
                            ' or audited.
                            If order > 0 Then
                                ' Moves every later diagnosis up one. For example, removing the
                                ' code at 2 of 1, 2, 3 turns the old 3 into 2.
                                Sql = "update phys_exam_diagnosis set sequence_no = sequence_no - 1 where visit_id = " & VisitId & " and sequence_no > " & order.ToString
                                dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, Sql)

                                Sql = "delete from phys_exam_diagnosis where visit_id = " & VisitId & " and diagnostic_id = " & DiagnosisId
                                dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, Sql)

                                Audit.Column = "Remove Diagnosis Mass Maintenance"
                                Audit.CurrentValue = ""
                                Audit.OriginalValue = ListPosition(l)
                                Call AuditInsert(Me.ZScreenId, gnCurrentPatientId, CInt(_CaseId(cmbCase.SelectedIndex)), CInt(VisitId), Audit.OriginalValue, Audit.CurrentValue, "visits", Audit.Column, "D")
                            End If
                        Next
                    End If
                Next

            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns, through its ByRef arguments, the SNOMED id and onset stored for one code on one
    ''' visit. The caller's values are left as passed when no such row exists, and the onset is left
    ''' as passed when it is null.
    ''' </summary>
    Private Sub GetVisitData(ByVal VisitId As Integer, ByVal DiagnosticId As Integer, ByRef SnoMed As Long, ByRef Onset As DateTime)

        Dim rdrVisitData As SqlClient.SqlDataReader
        Dim sql As String

        sql = "select snomed_ct_id, onset_dt from phys_exam_diagnosis where visit_id = " & VisitId.ToString & " and diagnostic_id = " & DiagnosticId.ToString
        ' Uses the second connection because PopulateAvailableCodes calls this while its own
        ' reader is open on the first.
        rdrVisitData = dbHelper.ExecuteReader(gDBConnection2, CommandType.Text, sql)

        If rdrVisitData.Read Then
            SnoMed = CLng(swglobals.bigintNullToEmpty(rdrVisitData.Item(0)))
            If Not rdrVisitData.IsDBNull(1) Then
                Onset = swglobals.dtNullToEmpty(rdrVisitData.Item(1))
            End If
        End If

        rdrVisitData.Close()

    End Sub

End Class
