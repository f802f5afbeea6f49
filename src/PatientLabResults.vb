' Shows one lab result in the fgLabResults grid: each test gets a gold header row holding its name
' and report date, followed by one row per observation. Rows whose observation names a parent
' observation are colored in pairs with that parent. When a patient id is given, summary rows from
' patient_lab_results are appended below. The buttons open specimen, notes, detail and
' pending-import windows; each is placed in a tab when a patient id is set and centered in the MDI
' frame otherwise. LoadComplete must create the named styles before Populate, because Populate and
' IdenifyLinkedParents look them up by name.
Imports System.Windows.Forms
Imports Melralin.Solutions.swClinicalDecisions
Imports Melralin.Solutions.swfrmStandard
Imports C1.Win.C1FlexGrid

Imports Melralin.Solutions.localized
Imports Melralin.Solutions.swdbhelper
Imports Melralin.Solutions.globals

Public Class PatientLabResults

    ''' <summary>
    ''' A value above 0 picks tab placement for child windows and makes Populate append the patient
    ''' summary rows.
    ''' </summary>
    Private _PatientId As Integer
    ''' <summary>
    ''' Key for every query in Populate and the id handed to each child window.
    ''' </summary>
    Dim _LabResultId As Integer

    Public Sub New(ByVal LabResultId As Integer, ByVal PatientId As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _LabResultId = LabResultId
        _PatientId = PatientId


        ' Populate loads info icons only when gCertified, so the info column is hidden in the
        ' other case.
        If Not gCertified Then
            fgLabResults.Cols("info").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets up custom merging and the row styles, then fills the grid.
    ''' </summary>
    Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        ' With Custom merging, cells merge only on rows whose AllowMerging is True and in ranges
        ' listed in MergedRanges, which is how Populate spans the header text across columns 4 to
        ' 9.
        fgLabResults.AllowMerging = AllowMergingEnum.Custom
        fgLabResults.Styles.Add("Header")
        fgLabResults.Styles("Header").BackColor = Color.Gold

        fgLabResults.Styles.Add("ParentChild1")
        fgLabResults.Styles("ParentChild1").BackColor = Color.LightSeaGreen
        fgLabResults.Styles.Add("ParentChild2")
        fgLabResults.Styles("ParentChild2").BackColor = Color.LightSteelBlue
        fgLabResults.Styles.Add("ParentChild3")
        fgLabResults.Styles("ParentChild3").BackColor = Color.PaleGoldenrod
        fgLabResults.Styles.Add("ParentChild4")
        fgLabResults.Styles("ParentChild4").BackColor = Color.GreenYellow

        Populate()

    End Function


    Private Sub Populate()
        Dim SQL As String

        ' Headers
        fgLabResults.Rows.RemoveRange(1, fgLabResults.Rows.Count - 1)

        ' Ordering by test id and then observation id keeps all observations of a test together,
        ' which the header detection in the loop depends on.
        SQL = "select c.lab_result_test_id, c.lab_result_observ_id, b.test_name, b.report_dt, obs_text, obs_result, unit_identifier," _
            + "reference_range, abnormal_flags, obs_result_status, obs_dt, parent_lab_result_id, parent_lab_result_observ_id, c.obs_identifier" _
            + " from patient_lab_results a, patient_lab_results_tests b, patient_lab_results_observ c WHERE a.lab_result_id = " _
            + _LabResultId.ToString + " and a.lab_result_id = b.lab_result_id and b.lab_result_id = c.lab_result_id and b.lab_result_test_id = c.lab_result_test_id "
        SQL += " order by 1,2"
        Dim r As SqlClient.SqlDataReader
        r = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, SQL)
        Dim row As C1.Win.C1FlexGrid.Row
        ' Starts at 0, so the first record gets a header unless its test id is 0.
        Dim LabResultTestId As Integer
        Dim cr As CellRange
        While r.Read
            row = fgLabResults.Rows.Add()
            ' Whenever the test id differs from the previous record, a header row is inserted
            ' first. For example, test ids 5, 5, 7 produce header, observation, observation,
            ' header, observation: five grid rows from three records.
            If LabResultTestId <> intNullToEmpty(r("lab_result_test_id")) Then
                row.AllowMerging = True
                cr = fgLabResults.GetCellRange(row.Index, 4, row.Index, 9)
                cr.Data = sNullToEmpty(r("test_name")) + " / " + sNullToEmpty(r("report_dt"))
                fgLabResults.MergedRanges.Add(cr)
                row("observation") = "Test Name/Report Date"
                row.Style = fgLabResults.Styles("Header")
                ' The row added above became the header; this new row receives the observation
                ' itself.
                row = fgLabResults.Rows.Add()
                LabResultTestId = intNullToEmpty(r("lab_result_test_id"))
            End If
            row("LabResultTestId") = intNullToEmpty(r("lab_result_test_id"))
            row("LabResultObservId") = intNullToEmpty(r("lab_result_observ_id"))
            row("observation") = sNullToEmpty(r("obs_text"))
            row("result") = sNullToEmpty(r("obs_result"))
            row("uom") = sNullToEmpty(r("unit_identifier"))
            row("range") = sNullToEmpty(r("reference_range"))
            row("abnormal_flag") = sNullToEmpty(r("abnormal_flags"))
            row("status") = sNullToEmpty(r("obs_result_status"))
            row("date") = sNullToEmpty(r("obs_dt"))
            row("parent_lab_result_id") = intNullToEmpty(r("parent_lab_result_id"))
            row("parent_lab_result_observ_id") = intNullToEmpty(r("parent_lab_result_observ_id"))
            row("loinc_code") = sNullToEmpty(r("obs_identifier"))
        End While
        r.Close()
        ' A count of 1 means only the fixed row exists and no observations came back. Test headers
        ' are then shown on their own, so the user still sees which tests exist.
        If fgLabResults.Rows.Count() = 1 Then
            SQL = "select b.test_name, b.report_dt" _
                + " from patient_lab_results a, patient_lab_results_tests b WHERE a.lab_result_id = " _
                + _LabResultId.ToString + " and a.lab_result_id = b.lab_result_id  "
            r = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, SQL)
            While r.Read
                row = fgLabResults.Rows.Add()
                row.AllowMerging = True
                cr = fgLabResults.GetCellRange(row.Index, 4, row.Index, 9)
                cr.Data = sNullToEmpty(r("test_name")) + " / " + sNullToEmpty(r("report_dt"))
                fgLabResults.MergedRanges.Add(cr)
                row("observation") = "Test Name/Report Date"
                row.Style = fgLabResults.Styles("Header")
            End While
            r.Close()
        End If
        fgLabResults.Styles.Normal.WordWrap = True
        ' Runs before the patient summary rows are added, so those rows are not auto-sized.
        fgLabResults.AutoSizeRows()
        ' Runs before the summary rows are added. Those rows carry -1 parent ids anyway, which the
        ' scan skips.
        Me.IdenifyLinkedParents()
        If _PatientId > 0 Then
            ' Uses the same lab result id, drops rows with an empty test_name, and lists the
            ' newest test_date first.
            SQL = "select lab_result_id, test_date, test_name, test_result_value, test_unit_measure, normal_value, abnormal_flag, loinc_code" _
                + " from patient_lab_results WHERE patient_id = " + _PatientId.ToString + " AND lab_result_id = " + _LabResultId.ToString + " and test_name is not null and test_name != '' ORDER BY test_date DESC"
            r = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, SQL)
            While r.Read
                row = fgLabResults.Rows.Add()
                ' The -1 ids mark these rows as summary lines rather than observations. The
                ' details button passes these values on unchanged.
                row("LabResultTestId") = -1
                row("LabResultObservId") = -1
                row("observation") = sNullToEmpty(r("test_name"))
                row("result") = sNullToEmpty(r("test_result_value"))
                row("uom") = sNullToEmpty(r("test_unit_measure"))
                row("range") = sNullToEmpty(r("normal_value"))
                row("abnormal_flag") = sNullToEmpty(r("abnormal_flag"))
                row("status") = ""
                row("date") = dtNullToEmpty(r("test_date")).ToShortDateString
                row("parent_lab_result_id") = -1
                row("parent_lab_result_observ_id") = -1
                row("loinc_code") = sNullToEmpty(r("loinc_code"))
            End While
            r.Close()
        End If
        If gCertified Then
            GetImagesForInfoIcon(fgLabResults)
        End If
    End Sub
    ''' <summary>
    ''' For each row with a parent observation id above 0, every row whose observation id matches
    ''' gets the same style as the child. The counter advances on each match, so the first three
    ''' pairs get distinct colors and every later pair shares ParentChild4. For example, the third
    ''' match uses color 2 (ParentChild3), then color becomes 3. A parent matched by several
    ''' children keeps the style of the last pair. The nested scan costs rows squared comparisons.
    ''' </summary>
    Private Sub IdenifyLinkedParents()
        Dim c As Integer


        Dim color As Integer

        For r As Integer = 1 To fgLabResults.Rows.Count - 1
            If fgLabResults(r, "parent_lab_result_observ_id") > 0 Then
                For c = 1 To fgLabResults.Rows.Count - 1
                    If fgLabResults(c, "LabResultObservId") = fgLabResults(r, "parent_lab_result_observ_id") Then
                        If color = 0 Then
                            fgLabResults.Rows(r).Style = fgLabResults.Styles("ParentChild1")
                            fgLabResults.Rows(c).Style = fgLabResults.Styles("ParentChild1")
                        ElseIf color = 1 Then
                            fgLabResults.Rows(r).Style = fgLabResults.Styles("ParentChild2")
                            fgLabResults.Rows(c).Style = fgLabResults.Styles("ParentChild2")
                        ElseIf color = 2 Then
                            fgLabResults.Rows(r).Style = fgLabResults.Styles("ParentChild3")
                            fgLabResults.Rows(c).Style = fgLabResults.Styles("ParentChild3")
                        ElseIf color > 2 Then
                            fgLabResults.Rows(r).Style = fgLabResults.Styles("ParentChild4")
                            fgLabResults.Rows(c).Style = fgLabResults.Styles("ParentChild4")
                        End If
                        color = color + 1
                    End If

                Next
            End If
        Next
    End Sub

    Private Sub lvLabResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        pbEdit.PerformClick()
    End Sub

    Private Sub pbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbImport.Click
        ' Populate is attached to UpdatePatientResults, so the grid reloads whenever the modeless
        ' import window raises that event.
        Dim fPatientPendingLabResults As New PatientPendingLabResults(-1, 3)
        AddHandler fPatientPendingLabResults.UpdatePatientResults, AddressOf Populate
        CenterWindowInTab(fPatientPendingLabResults)
        fPatientPendingLabResults.Show()

    End Sub

    Private Sub pbRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRemove.Click
    End Sub

    Private Sub pbSpecimen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSpecimen.Click
        Dim fPatientLabResultsSpecimen As New PatientLabResultsSpecimen(_LabResultId)
        ' Same placement rule as the other child windows: tab when a patient id is set, MDI frame
        ' otherwise.
        If _PatientId > 0 Then
            CenterWindowInTab(fPatientLabResultsSpecimen)
        Else
            CenterMdiWindow(fPatientLabResultsSpecimen)
        End If
        fPatientLabResultsSpecimen.Show()

    End Sub

    Private Sub pbNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNotes.Click
        Dim fPatientLabResultsNote As New PatientLabResultsNote(_LabResultId)
        If _PatientId > 0 Then
            CenterWindowInTab(fPatientLabResultsNote)
        Else
            CenterMdiWindow(fPatientLabResultsNote)
        End If
        fPatientLabResultsNote.Show()
    End Sub

    Private Sub pbLabDetails_Click(sender As Object, e As EventArgs) Handles pbLabDetails.Click
        ' Stops when the current row is below Rows.Fixed, meaning no data row is selected.
        If fgLabResults.Row < fgLabResults.Rows.Fixed Then Exit Sub
        ' Header rows never get their id cells set, so CInt yields 0 for them; summary rows pass
        ' -1.
        Dim fPatientLabResultsDetail As New PatientLabResultsDetails(_LabResultId, CInt(fgLabResults(fgLabResults.Row, "LabResultTestId")), CInt(fgLabResults(fgLabResults.Row, "LabResultObservId")))
        If _PatientId > 0 Then
            CenterWindowInTab(fPatientLabResultsDetail)
        Else
            CenterMdiWindow(fPatientLabResultsDetail)
        End If
        fPatientLabResultsDetail.Show()
    End Sub

    Private Sub fgLabResults_Click(sender As Object, e As EventArgs) Handles fgLabResults.Click
        InfoButton()
    End Sub
    Private Sub InfoButton()

        ' Only clicks in the first column start the Medline lookup; clicks elsewhere in the grid
        ' do nothing here.
        If fgLabResults.MouseCol = 0 Then
            LaunchMedline(2, fgLabResults)
        End If

    End Sub
End Class
