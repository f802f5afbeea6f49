' Lets the user pick one of the current patient's cases, lists that case's visits and the
' diagnosis codes used on them, and shows a grid pairing each diagnosis code with a SNOMED concept
' found through the codes database. Ticked grid rows can have their concept replaced through the
' GetSnomed dialog and are then written to phys_exam_diagnosis for the patient's visits. Control
' runs from LoadComplete to loadCaseCombo, then through the combo's SelectedIndexChanged to
' LoadVisits, which fills the diagnosis list and the grid. _CaseId holds the case ids in the same
' order as the combo items. Any combo index outside _CaseId drops the case filter from every
' query.
Imports melralin.solutions.globals
Imports melralin.solutions.globals.swglobals
Imports Melralin.Solutions.swdbhelper
Imports Melralin.Solutions.chirowrite.CWGlobals
Imports System.Web.HttpUtility


Public Class MassMaintSnoMed
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Only PlanAudit and the underscore lists below are read in this code.
    ''' </summary>
    Private CategoryId As New ArrayList()
    ''' <summary>
    ''' Each entry is a StructAudits that PerformAudits writes out as one audit row.
    ''' </summary>
    Private PlanAudit As New ArrayList()
    Private DiagCount As String = "1|2|3|4|5|6|7|8|9|10|"
    ''' <summary>
    ''' Holds the case ids in cmbCase order, so that cmbCase.SelectedIndex indexes straight into it.
    ''' The trailing blank combo item has no entry here.
    ''' </summary>
    Private _CaseId As New ArrayList
    Private _CaseProviderId As New ArrayList
    ''' <summary>
    ''' Hold visit dates and ids in lvVisits row order, filled by LoadVisits.
    ''' </summary>
    Private _VisitDateTable As New ArrayList
    Private _VisitIdTable As New ArrayList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.ColorCheckedControls = True

    End Sub

#End Region

#Region " swf Event Handlers "
    ''' <summary>
    ''' One audited column, with its value before and after the change.
    ''' </summary>
    Private Structure StructAudits
        Dim OriginalValue As String
        Dim CurrentValue As String
        Dim Column As String
    End Structure
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        ' Filling the combo sets its SelectedIndex, and that change loads the visits, diagnoses
        ' and grid in turn.
        loadCaseCombo()
    End Function

    Private Sub loadCaseCombo()
        '*************************************************************************************************
        'Purpose:   Used in patientactivities section to load cases for selected patient.
        '*************************************************************************************************
        Dim dr As SqlClient.SqlDataReader
        Dim dr2 As SqlClient.SqlDataReader
        Dim i As Integer = 0
        Dim sSql As String
        Dim sCaseType As String
        Dim sExtCaseType As String
        Dim casedesc As String

        ' The combo items and the parallel id lists are cleared together so their indexes stay
        ' aligned.
        cmbCase.Items.Clear()
        _CaseId.Clear()
        _CaseProviderId.Clear()
        ' Starts at 0. If the current case is not found, the first row is selected, which is the
        ' highest case_id because of order by 1 desc. With no cases at all, index 0 is the blank
        ' entry.
        Dim index As Integer

        ' The two queries differ only in the status filter, and a null status counts as active.
        ' The *= outer joins keep cases that have no type or no visits, and for those
        ' min(visit_date) comes back null.
        If cbIncludeInactive.Checked = True Then
            sSql = "select a.case_id, b.description case_desc, c.description ext_desc, a.ext_case_type_id," & _
                " provider_id, a.case_description, min(d.visit_date) visit_date " & _
                " from cases a, case_type b, external_case_type c, visits d " & _
                " where a.patient_id = " & swglobals.gnCurrentPatientId.ToString & _
                " and a.case_type_id *= b.case_type_id" & _
                " and a.ext_case_type_id *= c.ext_case_type_id" & _
                " and a.case_id *= d.case_id" & _
                " group by a.case_id, b.description, c.description, a.ext_case_type_id, provider_id, a.case_description" & _
                " order by 1 desc"

        Else
            sSql = "select a.case_id, b.description case_desc, c.description ext_desc, a.ext_case_type_id," & _
                " provider_id, a.case_description, min(d.visit_date) visit_date " & _
                " from cases a, case_type b, external_case_type c, visits d " & _
                " where a.patient_id = " & swglobals.gnCurrentPatientId.ToString & _
                " and a.case_type_id *= b.case_type_id" & _
                " and a.ext_case_type_id *= c.ext_case_type_id" & _
                " and a.case_id *= d.case_id" & _
                " and (a.status is null or a.status != 'InActive') " & _
                " group by a.case_id, b.description, c.description, a.ext_case_type_id, provider_id, a.case_description" & _
                " order by 1 desc"
        End If

        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)

        Do While dr.Read

            _CaseId.Add(dr("case_id"))
            _CaseProviderId.Add(swglobals.intNullToEmpty(dr("provider_id")))
            sCaseType = swglobals.sNullToEmpty(dr("case_desc"))
            sExtCaseType = swglobals.sNullToEmpty(dr("ext_desc"))

            ' Column 3 is ext_case_type_id. When it is set, a description from
            ' external_case_type_map replaces ext_desc. That lookup runs on gDBConnection2 because
            ' dr still has gDBConnection1 open.
            If Not dr.IsDBNull(3) Then
                sSql = "select description from external_case_type_map a, external_case_type b where a.external_case_type_id = " & dr("ext_case_type_id").ToString() & " and a.case_type_id = b.ext_case_type_id"
                dr2 = dbHelper.ExecuteReader(gDBConnection2, CommandType.Text, sSql)
                If dr2.Read() Then
                    sExtCaseType = dr2(0).ToString()
                End If
                dr2.Close()
            End If

            ' With gRunningQuixote set, the label is the external type plus the case type, e.g.
            ' "Auto - Acute", unless the case type is blank or "Unknown Type". Otherwise the
            ' case's own description is used, falling back to the case type.
            If swglobals.gRunningQuixote Then
                casedesc = sExtCaseType
                If sCaseType <> "" And sCaseType.Trim <> "Unknown Type" Then
                    casedesc = casedesc & " - " & sCaseType
                End If
            Else
                If swglobals.sNullToEmpty(dr("case_description")) <> "" Then
                    casedesc = swglobals.sNullToEmpty(dr("case_description"))
                Else
                    casedesc = sCaseType
                End If
            End If

            ' A date is appended only when it differs from the default Date value.
            If Not swglobals.dtNullToEmpty(dr("visit_date")) = New Date Then
                casedesc &= ",  First Visit: " & CStr(dr("visit_date"))
            End If

            cmbCase.Items.Add(casedesc)
            ' GetInt32(0) is case_id. The matching row becomes the initial selection.
            If swglobals.gnCurrentCaseId = dr.GetInt32(0) Then
                index = i
            End If

            i += 1

        Loop
        dr.Close()
        ' This trailing blank entry has no _CaseId. Choosing it drops the case filter in every
        ' query so all the patient's visits are covered.
        cmbCase.Items.Add("")

        ' Items.Clear reset the selection, so this assignment counts as a change and raises
        ' SelectedIndexChanged, which runs LoadVisits.
        cmbCase.SelectedIndex = index


    End Sub
    ''' <summary>
    ''' Writes one audit row per PlanAudit entry against table visits with action "M". Each row is
    ''' keyed by the global patient, case and visit ids in effect at call time.
    ''' </summary>
    Private Sub PerformAudits()

        Dim i As Integer
        Dim parent As StructAudits
        For i = 0 To PlanAudit.Count - 1
            Dim obj As Object = CType(PlanAudit(i), Object)
            Dim auditstruct As StructAudits
            If obj Is Nothing Then
                auditstruct = parent
            Else
                auditstruct = CType(obj, StructAudits)
            End If

            swglobals.AuditInsert(Me.ZScreenId, swglobals.gnCurrentPatientId, swglobals.gnCurrentCaseId, swglobals.gnCurrentVisitId, auditstruct.OriginalValue, auditstruct.CurrentValue, "visits", auditstruct.Column, "M")
        Next
    End Sub

    Private Sub cbIncludeInactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIncludeInactive.CheckedChanged
        loadCaseCombo()
    End Sub

    Private Sub cmbCase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCase.SelectedIndexChanged
        LoadVisits()
    End Sub

#End Region

    ''' <summary>
    ''' Lists the patient's visits, newest first, for the selected case or for all cases. The inner
    ''' join on visit_type leaves out visits whose type has no match.
    ''' </summary>
    Private Sub LoadVisits()
        Dim dr As SqlClient.SqlDataReader
        Dim cnt As Integer = 0

        lvVisits.Items.Clear()
        _VisitDateTable.Clear()
        _VisitIdTable.Clear()

        Dim sSql As String = "select visit_date, visit_id, description from visits a, visit_type b where patient_id = " & swglobals.gnCurrentPatientId.ToString & " and a.visit_type_id = b.visit_type_id "
        ' This bounds check lets the blank entry through unfiltered. With three cases the blank
        ' item sits at index 3, and 3 < 3 fails, so no case_id clause is added.
        If cmbCase.SelectedIndex >= 0 AndAlso cmbCase.SelectedIndex < _CaseId.Count Then
            sSql &= " and case_id = " & _CaseId(cmbCase.SelectedIndex).ToString()
        End If
        sSql &= " order by visit_date desc, visit_id desc"

        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)

        While dr.Read

            cnt += 1
            _VisitDateTable.Add(dr("visit_date"))
            _VisitIdTable.Add(dr("visit_id"))

            Dim itm As New ListViewItem(CStr(dr("visit_date")) & " - " & swglobals.sNullToEmpty(dr("description")))
            lvVisits.AddRow(itm)

        End While

        dr.Close()
        ' The first visit is selected, and the diagnosis list and grid are refreshed, only when at
        ' least one visit came back.
        If cnt > 0 Then
            lvVisits.Items.Item(0).Selected = True
            PopulateDiagnosisUsed()
            PopulateIcdSnomedMap()
        End If

    End Sub

    ''' <summary>
    ''' Lists each diagnosis code used on any of the case's visits, not just the selected one. The
    ''' IN subquery makes a code recorded on many visits appear once, ordered by code.
    ''' </summary>
    Private Sub PopulateDiagnosisUsed()
        Dim dr As SqlClient.SqlDataReader
        Dim intDiagId As Integer

        lvDiagnosisUsed.Items.Clear()

        Dim sSql As String = "select diagnostic_id, code, description from diagnostic_codes "
        sSql &= "where diagnostic_id in ( "
        sSql &= "select diagnostic_id from visits a, phys_exam_diagnosis b where a.patient_id = " & swglobals.gnCurrentPatientId.ToString
        sSql &= " and a.visit_id = b.visit_id "
        If cmbCase.SelectedIndex >= 0 AndAlso cmbCase.SelectedIndex < _CaseId.Count Then
            sSql &= " and case_id = " & _CaseId(cmbCase.SelectedIndex).ToString()
        End If
        sSql &= " ) "
        sSql &= " order by code "

        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)

        While dr.Read

            intDiagId = swglobals.intNullToEmpty(dr(0))
            Dim itm As New ListViewItem(intDiagId.ToString)
            itm.SubItems.Add(swglobals.sNullToEmpty(dr("code")))
            itm.SubItems.Add(swglobals.sNullToEmpty(dr("description")))

            lvDiagnosisUsed.AddRow(itm)

        End While

        dr.Close()

    End Sub

    Private Sub PopulateIcdSnomedMap()
        Dim dr As SqlClient.SqlDataReader
        Dim intDiagId As Integer


        ' Row 0 is the grid header, so removal starts at 1 and covers every data row.
        fgSnomedToUpdate.Rows.RemoveRange(1, fgSnomedToUpdate.Rows.Count - 1)

        ' The left joins keep diagnoses that have no ICD9-to-SNOMED mapping, and their concept
        ' columns come back null. A code mapped to several concepts produces one grid row per
        ' concept.
        Dim sSql As String = "select diagnostic_id, code, description, c.conceptid, c.FULLYSPECIFIEDNAME "
        sSql &= " from diagnostic_codes a "
        sSql &= " left join codes..ICD9CM_to_SNOMED b on a.code = b.icd9_code "
        sSql &= " left join codes..concepts c on b.CONCEPTID = c.CONCEPTID "
        sSql &= "where diagnostic_id in ( "
        sSql &= "select diagnostic_id from visits a, phys_exam_diagnosis b where a.patient_id = " & swglobals.gnCurrentPatientId.ToString
        sSql &= " and a.visit_id = b.visit_id "
        If cmbCase.SelectedIndex >= 0 AndAlso cmbCase.SelectedIndex < _CaseId.Count Then
            sSql &= " and case_id = " & _CaseId(cmbCase.SelectedIndex).ToString()
        End If
        sSql &= " ) "
        sSql &= " order by code "

        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSql)

        While dr.Read

            ' Column 1 is left empty here. It is the tick read by pbUpdate_Click.
            Dim r As C1.Win.C1FlexGrid.Row = fgSnomedToUpdate.Rows.Add
            intDiagId = swglobals.intNullToEmpty(dr("diagnostic_id"))
            r(0) = intDiagId.ToString
            r(2) = swglobals.sNullToEmpty(dr("code"))
            r(3) = swglobals.sNullToEmpty(dr("description"))
            r("Snomedcode") = swglobals.bigintNullToEmpty(dr("conceptid"))
            r("Snomeddesc") = swglobals.sNullToEmpty(dr("FULLYSPECIFIEDNAME"))

        End While

        dr.Close()

    End Sub

    ''' <summary>
    ''' Runs in two passes. The first pass checks every ticked row before anything is written, so
    ''' one ticked row without a concept stops the whole update.
    ''' </summary>
    Private Sub pbUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbUpdate.Click
        Dim cnt As Integer

        If MessageBox.Show("Are you sure you wish to update the selected diagnosis codes with the SNOMED code to match?", "Mass SNOMED Validation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else

            For Each r As C1.Win.C1FlexGrid.Row In fgSnomedToUpdate.Rows
                ' cnt > 0 skips row 0, the header, in both passes.
                If cnt > 0 Then
                    If r(1) = True Then
                        If r("Snomedcode") = 0 Then
                            MessageBox.Show("You have selected diagnosis codes to update but there is not a corresponding SNOMED code selected", "Mass SNOMED Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                End If
                cnt += 1
            Next

            cnt = 0
            ' Sends one UPDATE per ticked row. It sets snomed_ct_id on every phys_exam_diagnosis
            ' row with that diagnostic_id on the patient's visits, limited to the case when one is
            ' selected. When two ticked rows share a diagnostic_id, the later row's value is the
            ' one left in place.
            For Each r As C1.Win.C1FlexGrid.Row In fgSnomedToUpdate.Rows
                If cnt > 0 Then
                    If r(1) = True Then
                        Dim sSql As String = "update phys_exam_diagnosis set snomed_ct_id = " & CType(r("Snomedcode"), Object).ToString
                        sSql &= " where diagnostic_id = " & CType(r(0), Object).ToString
                        sSql &= " and visit_id in (select visit_id from visits where patient_id = " & swglobals.gnCurrentPatientId.ToString
                        If cmbCase.SelectedIndex >= 0 AndAlso cmbCase.SelectedIndex < _CaseId.Count Then
                            sSql &= " and case_id = " & _CaseId(cmbCase.SelectedIndex).ToString()
                        End If
                        sSql &= " ) "

                        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)

                    End If
                End If
                cnt += 1
            Next

            ' cnt counts every grid row visited, header included, not only the rows that were
            ' updated.
            If cnt > 0 Then
                MessageBox.Show("Diagnosis updated", "Mass SNOMED", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If

    End Sub

    Private Sub pbGetSnoMed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGetSnoMed.Click
        ' check code is selected on line
        If fgSnomedToUpdate.Row < 1 Then
            MessageBox.Show("Please select a row before pressing Update")
        Else
            Dim xCondition As Long = 0
            Dim frm As New CWGlobals.GetSnomed(Nothing, Nothing, xCondition)
            frm.ShowDialog()
            Dim SNOMEDCode As Long = frm.SNOMEDCode
            Dim Description As String = frm.Description

            ' Only a positive code from the dialog replaces the row's values. Any other result
            ' leaves the row as it was.
            If SNOMEDCode > 0 Then
                fgSnomedToUpdate(fgSnomedToUpdate.Row, "Snomedcode") = SNOMEDCode
                fgSnomedToUpdate(fgSnomedToUpdate.Row, "Snomeddesc") = Description
            End If

            ' The dialog's results are read before it is disposed.
            frm.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' AutoSizeRows runs in both branches, so row heights grow when wrapping is turned on and
    ''' shrink back when it is turned off.
    ''' </summary>
    Private Sub cbWrapText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWrapText.CheckedChanged
        If cbWrapText.Checked = True Then
            Me.fgSnomedToUpdate.Styles("Normal").WordWrap = True
            Me.fgSnomedToUpdate.AutoSizeRows()
        Else
            Me.fgSnomedToUpdate.Styles("Normal").WordWrap = False
            Me.fgSnomedToUpdate.AutoSizeRows()
        End If
    End Sub


End Class
