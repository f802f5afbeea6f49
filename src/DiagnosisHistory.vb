' Shows the current patient's diagnosis history in one of two grids, an ICD view and a SNOMED CT
' view, chosen by radio buttons. LoadComplete sets the default options and fills the grid once.
' After that, each option change rebuilds the visible grid from scratch through Populate. Both
' fill routines read diagnoses visit by visit in date order, add a row for each diagnosis not yet
' open in the grid, and on each new visit date look up status records to close open rows. The
' SNOMED view also follows concept replacements through the prior concept id and appends "LU:"
' update notes.
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper

Public Class DiagnosisHistory

    ''' <summary>
    ''' True until LoadComplete has set the initial options, so the CheckedChanged handlers do not
    ''' refill the grid while those options are being set.
    ''' </summary>
    Private bLoading As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        If Not gCertified Then
            ' Without gCertified the view switch is hidden, so the form stays on the ICD view that
            ' LoadComplete selects.
            rbICD.Visible = False
            rbSnomed.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checking cbIncludeRemoved and rbICD here raises their CheckedChanged events while bLoading
    ''' is still True. Those events are ignored, and the grid is filled once by the Populate call
    ''' below.
    ''' </summary>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        cbIncludeRemoved.Checked = True
        rbICD.Checked = True

        bLoading = False

        Populate()

    End Function

    Private Sub Populate()
        If rbICD.Checked Then
            PopulateICD()
        Else
            PopulateSnomed()
        End If
    End Sub

    Private Sub PopulateICD()
        fgDiagnosisHistory.Visible = True
        fgSnomedDiagnosis.Visible = False
        ' Row 0 is the header; every data row is removed before refilling.
        fgDiagnosisHistory.Rows.RemoveRange(1, fgDiagnosisHistory.Rows.Count - 1)

        Dim dtVisitDate As Date
        Dim dr As SqlClient.SqlDataReader
        Dim sql As String
        Dim drStatus As SqlClient.SqlDataReader

        Dim i As Integer
        Dim r As C1.Win.C1FlexGrid.Row
        Dim bExistsInGrid As Boolean

        ' With ascending visit dates, a diagnosis is first met at its earliest visit. Rows are
        ' inserted at the top, so the newest diagnosis ends up first.
        sql = "select visit_date, code,  c.description, b.diagnostic_id, a.visit_id, b.update_dt from visits a, phys_exam_diagnosis b," & _
            "diagnostic_codes c " & _
            " where patient_id = " & gnCurrentPatientId.ToString & " and a.visit_id = b.visit_id and b.diagnostic_id = c.diagnostic_id "

        ' With removed entries hidden, any diagnosis that has a status record at any of the
        ' patient's visits is left out, so the per-visit status lookup below runs only when
        ' removed entries are shown.
        If Not cbIncludeRemoved.Checked Then
            sql &= " and not exists (select * from visits a, phys_exam_diagnosis_status b " & _
            " where patient_id = " & gnCurrentPatientId.ToString & " and a.visit_id = b.visit_id " & _
            "and b.diagnostic_id = c.diagnostic_id) "
        End If
        sql &= " order by visit_date, sequence_no desc"
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sql)

        While dr.Read
            ' Runs once per new visit date, on that date's first record and before that record is
            ' added. Each grid row still open (column 4 empty) is checked for a status record at
            ' this record's visit. A match stamps the visit date into column 4 and the status into
            ' column 5. Example: a code added at one visit, then given a status at a visit on a
            ' later date, is closed with that later date.
            If dtVisitDate <> dtNullToEmpty(dr.Item("visit_date")) And cbIncludeRemoved.Checked Then
                If fgDiagnosisHistory.Rows.Count > 1 Then
                    For i = 1 To fgDiagnosisHistory.Rows.Count - 1
                        If fgDiagnosisHistory.Rows(i).Item(4) = Nothing Then
                            sql = "select status from phys_exam_diagnosis_status where visit_id = " & intNullToEmpty(dr.Item("visit_id")).ToString & "and diagnostic_id = " & fgDiagnosisHistory.Rows(i).Item(0).ToString
                            ' A second connection is used because the outer reader still holds
                            ' gDBConnection1 open.
                            drStatus = dbHelper.ExecuteReader(gDBConnection2, CommandType.Text, sql)
                            If drStatus.Read() Then
                                fgDiagnosisHistory.Rows(i).Item(4) = dtNullToEmpty(dr.Item("visit_date")).ToShortDateString
                                fgDiagnosisHistory.Rows(i).Item(5) = sNullToEmpty(drStatus.Item("status"))
                            End If
                            drStatus.Close()
                        End If
                    Next

                End If
                dtVisitDate = dtNullToEmpty(dr.Item("visit_date"))
            End If
            ' Only open rows count, so a code that was closed and then recorded again at a later
            ' visit gets a new row.
            bExistsInGrid = CheckExistsInGrid(sNullToEmpty(dr.Item("code")))
            If Not bExistsInGrid Then
                r = fgDiagnosisHistory.Rows.Insert(1)
                ' Columns: 0 diagnostic id used in the status lookup, 1 code, 2 description, 3
                ' first visit date, 4 closing visit date, 5 status or last-update note.
                r.Item(0) = intNullToEmpty(dr.Item("diagnostic_id"))
                r.Item(1) = sNullToEmpty(dr.Item("code"))
                r.Item(2) = sNullToEmpty(dr.Item("description"))
                r.Item(3) = dtNullToEmpty(dr.Item("visit_date")).ToShortDateString
                ' Update dates that print as 1/1/0001 or 1/1/1900 are not shown; otherwise the
                ' note goes in column 5 and the row is resized to fit.
                If dtNullToEmpty(dr.Item("update_dt")).ToShortDateString <> "1/1/0001" And dtNullToEmpty(dr.Item("update_dt")).ToShortDateString <> "1/1/1900" Then
                    r.Item(5) = "LU: " & dtNullToEmpty(dr.Item("update_dt")).ToShortDateString
                    fgDiagnosisHistory.AutoSizeRow(r.Index)
                End If
            End If
        End While
        dr.Close()

    End Sub

    ''' <summary>
    ''' Same visit-by-visit pass as PopulateICD over SNOMED CT concepts, with replaced concepts
    ''' updated in place through CheckShouldUpdateSnomed.
    ''' </summary>
    Private Sub PopulateSnomed()
        fgDiagnosisHistory.Visible = False
        fgSnomedDiagnosis.Visible = True
        fgSnomedDiagnosis.Rows.RemoveRange(1, fgSnomedDiagnosis.Rows.Count - 1)

        Dim dtVisitDate As Date
        Dim dr As SqlClient.SqlDataReader
        Dim sql As String
        Dim drStatus As SqlClient.SqlDataReader

        Dim i As Integer
        Dim r As C1.Win.C1FlexGrid.Row
        Dim bExistsInGrid As Boolean

        sql = "select visit_date, snomed_ct_id,  c.FULLYSPECIFIEDNAME, b.diagnostic_id, a.visit_id, onset_dt, changed_dt, prior_snomed_ct_id, b.update_dt " & _
            " from visits a, phys_exam_diagnosis b, codes..concepts c " & _
            " where patient_id = " & gnCurrentPatientId.ToString & " and a.visit_id = b.visit_id and b.snomed_ct_id = c.conceptid "

        ' Removed entries are matched on the SNOMED id alone rather than on a diagnostic id.
        If Not cbIncludeRemoved.Checked Then
            sql &= " and not exists (select * from visits, phys_exam_diagnosis_status " & _
            " where patient_id = " & gnCurrentPatientId.ToString & " and visits.visit_id = phys_exam_diagnosis_status.visit_id" & _
            " and phys_exam_diagnosis_status.snomed_ct_id = b.snomed_ct_id) "
        End If
        sql &= " order by visit_date, sequence_no desc"
        dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sql)

        While dr.Read
            If dtVisitDate <> dtNullToEmpty(dr.Item("visit_date")) And cbIncludeRemoved.Checked Then
                If fgSnomedDiagnosis.Rows.Count > 1 Then
                    For i = 1 To fgSnomedDiagnosis.Rows.Count - 1
                        ' Open SNOMED rows have an empty column 5. The status lookup uses column
                        ' 0, the concept id as first recorded, which stays fixed when column 1 is
                        ' later replaced by a newer concept.
                        If fgSnomedDiagnosis.Rows(i).Item(5) = Nothing Then
                            sql = "select status from phys_exam_diagnosis_status where visit_id = " & intNullToEmpty(dr.Item("visit_id")).ToString & "and snomed_ct_id = " & fgSnomedDiagnosis.Rows(i).Item(0).ToString
                            drStatus = dbHelper.ExecuteReader(gDBConnection2, CommandType.Text, sql)
                            If drStatus.Read() Then
                                fgSnomedDiagnosis.Rows(i).Item(5) = dtNullToEmpty(dr.Item("visit_date")).ToShortDateString
                                ' An existing note in column 6, such as a last-update entry, is
                                ' kept below the new status line.
                                If fgSnomedDiagnosis.Rows(i).Item(6) <> Nothing And fgSnomedDiagnosis.Rows(i).Item(6) <> "" Then
                                    fgSnomedDiagnosis.Rows(i).Item(6) = sNullToEmpty(drStatus.Item("status")) + vbCrLf + fgSnomedDiagnosis.Rows(i).Item(6)
                                Else
                                    fgSnomedDiagnosis.Rows(i).Item(6) = sNullToEmpty(drStatus.Item("status"))
                                End If
                            End If
                            drStatus.Close()
                        End If
                    Next

                End If
                dtVisitDate = dtNullToEmpty(dr.Item("visit_date"))
            End If

            ' A record whose prior concept is already in the grid updates that row in place
            ' instead of adding one. Otherwise, an open row with the same concept only gets an
            ' update note appended.
            bExistsInGrid = CheckShouldUpdateSnomed(bigintNullToEmpty(dr.Item("snomed_ct_id")), dtNullToEmpty(dr.Item("changed_dt")), bigintNullToEmpty(dr.Item("prior_snomed_ct_id")))
            If bExistsInGrid Then
                bExistsInGrid = True
            Else
                bExistsInGrid = CheckExistsInGridSnomed(bigintNullToEmpty(dr.Item("snomed_ct_id")), dtNullToEmpty(dr.Item("changed_dt")), bigintNullToEmpty(dr.Item("prior_snomed_ct_id")), dtNullToEmpty(dr.Item("update_dt")).ToShortDateString)
            End If

            If Not bExistsInGrid Then
                r = fgSnomedDiagnosis.Rows.Insert(1)
                ' Columns: 0 concept id as first recorded, 1 current concept id, 2 name, 3 first
                ' visit date, 4 date of concept change, 5 closing visit date, 6 status and update
                ' notes.
                r.Item(0) = bigintNullToEmpty(dr.Item("snomed_ct_id"))
                r.Item(1) = bigintNullToEmpty(dr.Item("snomed_ct_id"))
                r.Item(2) = sNullToEmpty(dr.Item("FULLYSPECIFIEDNAME"))
                r.Item(3) = dtNullToEmpty(dr.Item("visit_date")).ToShortDateString
                If dtNullToEmpty(dr.Item("update_dt")) <> "1/1/0001" And dtNullToEmpty(dr.Item("update_dt")) <> "1/1/1900" Then
                    r.Item(6) = r.Item(6) + "LU: " + dtNullToEmpty(dr.Item("update_dt")).ToShortDateString
                    fgSnomedDiagnosis.AutoSizeRow(r.Index)
                End If
            End If
        End While
        dr.Close()

    End Sub

    ''' <summary>
    ''' Scans data rows from 1 for an open row (empty column 4) with the given code. On a match, i
    ''' is set to the row count so the loop ends after the increment.
    ''' </summary>
    Private Function CheckExistsInGrid(ByVal DiagCode As String) As Boolean
        Dim i As Integer = 1
        CheckExistsInGrid = False
        While i < fgDiagnosisHistory.Rows.Count
            If fgDiagnosisHistory.Rows(i).Item(1).ToString = DiagCode And fgDiagnosisHistory.Rows(i).Item(4) = Nothing Then
                CheckExistsInGrid = True
                i = fgDiagnosisHistory.Rows.Count
            End If
            i += 1
        End While
    End Function

    ''' <summary>
    ''' Same scan as CheckExistsInGrid, keyed on the current concept id in column 1 with column 5
    ''' empty. A matching row also receives "LU: " plus update_dt in column 6, on a new line when
    ''' column 6 already holds text. This is skipped when the date prints as 1/1/0001 or 1/1/1900.
    ''' </summary>
    Private Function CheckExistsInGridSnomed(ByVal SnomedCt As Int64, ByVal ChangedDt As Date, ByVal PriorSnomedCt As Int64, ByVal update_dt As String) As Boolean
        Dim i As Integer = 1
        CheckExistsInGridSnomed = False
        While i < fgSnomedDiagnosis.Rows.Count
            If fgSnomedDiagnosis.Rows(i).Item(1).ToString = SnomedCt.ToString And fgSnomedDiagnosis.Rows(i).Item(5) = Nothing Then
                If update_dt <> "1/1/0001" And update_dt <> "1/1/1900" Then
                    If fgSnomedDiagnosis.Item(i, 6) = Nothing Then
                        fgSnomedDiagnosis.Item(i, 6) = "LU: " & update_dt
                    Else
                        fgSnomedDiagnosis.Item(i, 6) = fgSnomedDiagnosis.Item(i, 6) + vbCrLf + "LU: " + update_dt
                    End If
                    fgSnomedDiagnosis.AutoSizeRow(i)
                End If
                CheckExistsInGridSnomed = True
                i = fgSnomedDiagnosis.Rows.Count
            End If
            i += 1
        End While
    End Function

    ''' <summary>
    ''' Returns True when at least one grid row holds PriorSnomedCt in column 1. Each such row gets
    ''' the new id, the new concept name from codes..concepts, and ChangedDt in column 4 when it is
    ''' set. The loop does not stop at the first match, and rows are matched whether or not they are
    ''' closed.
    ''' </summary>
    Private Function CheckShouldUpdateSnomed(ByVal SnomedCt As Int64, ByVal ChangedDt As Date, ByVal PriorSnomedCt As Int64) As Boolean
        Dim i As Integer = 1
        Dim dr As SqlClient.SqlDataReader
        Dim sql As String

        CheckShouldUpdateSnomed = False
        ' A prior id of 0 gives nothing to replace, so the caller falls through to the plain
        ' duplicate check.
        If PriorSnomedCt = 0 Then Exit Function

        While i < fgSnomedDiagnosis.Rows.Count
            If fgSnomedDiagnosis.Rows(i).Item(1).ToString = PriorSnomedCt.ToString Then
                If ChangedDt <> Nothing Then
                    fgSnomedDiagnosis.Item(i, 4) = ChangedDt.ToShortDateString
                End If
                fgSnomedDiagnosis.Item(i, 1) = SnomedCt

                ' Uses gDBConnection2 because the caller's reader on gDBConnection1 is still open.
                sql = "select FULLYSPECIFIEDNAME from codes..concepts where conceptid = " & SnomedCt.ToString
                dr = dbHelper.ExecuteReader(gDBConnection2, CommandType.Text, sql)

                While dr.Read
                    fgSnomedDiagnosis.Item(i, 2) = sNullToEmpty(dr.Item("FULLYSPECIFIEDNAME"))
                End While
                dr.Close()

                CheckShouldUpdateSnomed = True
            End If
            i += 1
        End While
    End Function

    ''' <summary>
    ''' Changing either option rebuilds the grid with the new filter or view; during loading the
    ''' change is skipped.
    ''' </summary>
    Private Sub cbIncludeRemoved_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIncludeRemoved.CheckedChanged
        If bLoading Then Exit Sub
        Populate()
    End Sub

    Private Sub rbICD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbICD.CheckedChanged
        If bLoading Then Exit Sub
        Populate()
    End Sub

    Private Sub rbSnomed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSnomed.CheckedChanged
        If bLoading Then Exit Sub
        Populate()
    End Sub
End Class
