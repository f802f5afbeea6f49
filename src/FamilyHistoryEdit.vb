' Edits the current patient's family-history list in a grid and saves it back to
' patient_family_history. Rows are loaded with concept names for the relative and the condition.
' The user adds one row per ticked relative checkbox for a chosen SNOMED code and can remove
' selected rows. A save deletes every stored row for the patient and reinserts the grid's rows.
' Additions and removals are queued in PlanAudit and written as audit records after the commit.
' Grid column 4, the create date, is set only on rows read from the database, and the code uses it
' to tell stored rows from new ones.
Imports Melralin.Solutions.swWindowControls
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper

Public Class FamilyHistoryEdit
    ''' <summary>
    ''' Queue of StructAudits values filled by pbRemove_Click and SaveFamilyHistory; only
    ''' PerformAudits empties it, after writing each entry.
    ''' </summary>
    Dim PlanAudit As New ArrayList
    Private Structure StructAudits
        Dim OriginalValue As String
        Dim CurrentValue As String
        Dim Column As String
    End Structure

    Public Event Populate()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        PopulateFamilyHistory()
        bManualSave = True
    End Sub

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        ZTableName = "xxx"
    End Function

    Public Overrides Function SaveComplete() As Boolean
        ' Saving queues the "Add" audits, so it must run before PerformAudits. Removals were
        ' queued earlier by pbRemove. The delete and the inserts are one transaction, so a failed
        ' insert leaves the stored set as it was.
        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, "begin transaction")
        Try
            SaveFamilyHistory()
        Catch
            dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, "rollback transaction")
            Throw
        End Try
        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, "commit transaction")
        PerformAudits()
        ' Reloading gives every saved row a create date in column 4, so the next save treats these
        ' rows as stored and does not audit them again as additions.
        PopulateFamilyHistory()
        RaiseEvent Populate()
        Return True
    End Function

    Private Sub GetSnomed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetSnomed.Click


        Dim GetSnomed As CWGlobals.GetSnomed = New CWGlobals.GetSnomed("FAM", "")

        GetSnomed.ShowDialog()
        ' pbAdd_Click refuses to add rows while txtDescription is empty, so the dialog's
        ' description is what enables adding.
        txtSnomed.Text = GetSnomed.SNOMEDCode.ToString()
        txtDescription.Text = GetSnomed.Description.ToString()
        GetSnomed.Dispose()
        GetSnomed = Nothing
    End Sub

    Private Sub pbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAdd.Click
        If txtDescription.Text = "" Then
            MessageBox.Show("Please select a SNOMED code before trying to add Family History")
            Exit Sub
        End If
        Dim ctl As Control
        Dim R As C1.Win.C1FlexGrid.Row
        ' Each ticked swCheckBox is one relative, so ticking two boxes adds two rows with the same
        ' description and code. Column 4 stays empty to mark the rows as new, and the boxes are
        ' cleared for the next add.
        For Each ctl In Controls
            If TypeOf ctl Is swCheckBox Then
                Dim cb As swCheckBox = ctl
                If cb.Checked = True Then
                    R = fgFamilyHistory.Rows.Add
                    R.Item(0) = cb.ZSaveValue
                    R.Item(1) = cb.Text
                    R.Item(2) = txtDescription.Text
                    R.Item(3) = txtSnomed.Text
                    cb.Checked = False
                End If
            End If
        Next
    End Sub

    Private Sub pbRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRemove.Click
        Dim Audits As structAudits
        ' Row 0 is the header, so a value below 1 means no data row is selected.
        If fgFamilyHistory.Row < 1 Then Exit Sub

        ' Only rows loaded from the database have a create date and are audited, as "Relation:
        ' Description Code". An unsaved row simply disappears from the grid.
        If Not fgFamilyHistory.Item(fgFamilyHistory.Row, 4) Is Nothing Then
            Audits.CurrentValue = ""
            Audits.OriginalValue = fgFamilyHistory.Item(fgFamilyHistory.Row, 1).ToString & ": " & fgFamilyHistory.Item(fgFamilyHistory.Row, 2).ToString & " " & fgFamilyHistory.Item(fgFamilyHistory.Row, 3).ToString()
            Audits.Column = "Remove Family History"
            PlanAudit.Add(Audits)
        End If

        fgFamilyHistory.Rows.Remove(fgFamilyHistory.Row)
    End Sub

    Private Sub PopulateFamilyHistory()
        Dim R As C1.Win.C1FlexGrid.Row
        Dim str As String
        Dim rs As SqlClient.SqlDataReader
        ' Keeps the header row and clears every data row before reloading.
        fgFamilyHistory.Rows.RemoveRange(1, fgFamilyHistory.Rows.Count - 1)

        'set query
        str = "select a.snomed_ct_id, a.family_member_code, a.create_dt, b.FULLYSPECIFIEDNAME rel, c.FULLYSPECIFIEDNAME descp "
        str = str + " from patient_family_history a, codes..concepts b, codes..concepts c "
        str = str + " where a.patient_id = " & gnCurrentPatientId.ToString
        str = str + " and a.snomed_ct_id = c.conceptid "
        str = str + " and b.CONCEPTID = a.family_member_code "
        ' Column 4 of the select list is the relative's name, so rows are sorted by relative.
        str = str + " order by 4"

        rs = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, str)

        While rs.Read()
            R = fgFamilyHistory.Rows.Add
            ' Grid layout: 0 family member code, 1 relative name, 2 condition name, 3 SNOMED id, 4
            ' create date.
            R.Item(0) = sNullToEmpty(rs("family_member_code"))
            R.Item(1) = sNullToEmpty(rs("rel"))
            R.Item(2) = sNullToEmpty(rs("descp"))
            R.Item(3) = bigintNullToEmpty(rs("snomed_ct_id")).ToString
            R.Item(4) = dtNullToEmpty(rs("create_dt"))
        End While
        rs.Close()
    End Sub

    Private Sub SaveFamilyHistory()
        Dim str As String = ""
        Dim dt As String = ""
        ' The whole stored set is deleted and rebuilt from the grid, so a row removed from the
        ' grid is gone once the transaction commits.
        str = "delete from patient_family_history where patient_id = " & gnCurrentPatientId.ToString
        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, str)


        Dim x As Integer
        Dim R As C1.Win.C1FlexGrid.Row
        For Each R In fgFamilyHistory.Rows
            ' x counts the rows, so the header row at index 0 is skipped.
            If x > 0 Then
                ' New rows get dbo.offsetdate with gTimeOffset. Stored rows pass their original
                ' date as @create_dt, so it survives the delete and reinsert.
                dt = "dbo.offsetdate(" & gTimeOffset.ToString & ")"
                If Not R.Item(4) Is Nothing Then dt = "@create_dt"
                str = "insert into patient_family_history (patient_id, snomed_ct_id, family_member_code, create_dt, row_version) values ("
                str = str & gnCurrentPatientId.ToString & ", @snomed_ct_id, @family_member_code, "
                str = str & dt & ", 1)"
                dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, str, New SqlClient.SqlParameter("@snomed_ct_id", R.Item(3).ToString), New SqlClient.SqlParameter("@family_member_code", R.Item(0).ToString), New SqlClient.SqlParameter("@create_dt", If(R.Item(4) Is Nothing, "", R.Item(4).ToString)))
                Dim Audits As structAudits
                ' Only rows with no create date are audited as additions, which keeps stored rows
                ' from being logged again on every save.
                If R.Item(4) Is Nothing Then
                    Audits.OriginalValue = ""
                    Audits.CurrentValue = R.Item(1).ToString & ": " & R.Item(2).ToString & " " & R.Item(3).ToString()
                    Audits.Column = "Add Family History"
                    PlanAudit.Add(Audits)
                End If
            End If
            x += 1
        Next
    End Sub

    Private Sub PerformAudits()
        Dim Audits As structAudits
        Dim i As Integer
        ' Entries are written in queue order: removals in click order, then the additions queued
        ' during the save.
        While i < PlanAudit.Count
            Audits = CType(PlanAudit(i), structAudits)
            AuditInsert(ZScreenId, gnCurrentPatientId, gnCurrentCaseId, 0, Audits.OriginalValue, Audits.CurrentValue, "visits", Audits.Column, "M")
            i = i + 1
        End While
        PlanAudit.Clear()
    End Sub


End Class
