' Shows the current patient's medications in a grid and lets the user add, edit, delete and
' reconcile them. The constructor and LoadComplete set up the grid columns and the provider combo.
' PopulateMeds then reloads every row from patient_medications. Child windows subscribe
' PopulateMeds to their refresh events, so the grid reloads after they save. When gDrFirstEnabled
' is True, the form swaps New/Edit for Manage/Compare and tracks the selected provider through the
' global gRcopiaUserID. The bLoading flag stops provider-change handling until loading has
' finished.
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper
Imports melralin.solutions.swdbhelper.dbHelper
Imports Melralin.Solutions.swWindowControls
Imports System.Data.SqlClient
Imports swClinicalDecisions

Public Class ActiveMedication
    Inherits melralin.solutions.swfrmStandard.swfrmStandard

    ''' <summary>
    ''' True from the start of the constructor until the end of LoadComplete, so
    ''' cmbProvider_SelectedIndexChanged ignores the selections made by SetProvider and by
    ''' LoadComplete's reset.
    ''' </summary>
    Dim bLoading As Boolean
    ''' <summary>
    ''' The form caption before any suffix, so PopulateMeds can rebuild the title on each reload
    ''' instead of appending the last-update text again and again.
    ''' </summary>
    Dim WindowText As String
    Sub New()
        bLoading = True
        InitializeComponent()

        ' With gDrFirstEnabled, medications are changed through Manage and Compare rather than the
        ' local New and Edit buttons, and a provider must be chosen.
        If gDrFirstEnabled = True Then
            Me.pbManage.Visible = True
            Me.pbCompare.Visible = True
            Me.pbEdit.Visible = False
            Me.pbNew.Visible = False
            lblRcopiaProvider.Visible = True
            cmbProvider.Visible = True
            'populate the provider combobox
            cmbProvider.LoadComboBox()
            'set the provider combo to the default for rcopia
            SetProvider()
        End If
        WindowText = Me.Text
        ' The info column and its icons (see the end of PopulateMeds) are used only when
        ' gCertified is set.
        If Not gCertified Then
            CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Cols.Item("info").Visible = False
        End If
    End Sub

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        Dim x As Boolean
        ' Captions split over two lines; AutoSizeRow(0) below makes the header row tall enough to
        ' show both lines.
        CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Cols(1).Caption = "RxNorm" & vbCrLf & "Code"
        CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Cols(8).Caption = "Date" & vbCrLf & "Started"
        CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Cols(9).Caption = "Date" & vbCrLf & "Stopped"
        CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).AutoSizeRow(0)
        If Not gRxNormDatabaseAvailable Then
            Me.fgActiveMedication.Cols(1).Visible = False
        End If
        ' Style applied in PopulateMeds to rows that have no rcopia_id while gDrFirstEnabled is
        ' set.
        CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Styles.Add("OldMed")
        CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Styles("OldMed").BackColor = Color.LightSalmon
        FixNoKnowMedications(gnCurrentPatientId)
        PopulateMeds()

        ' Runs while bLoading is still True, so clearing the provider selection here does not
        ' trigger the provider lookup. The user must then pick a provider before Manage will open.
        If gDrFirstEnabled Then
            Me.cmbProvider.SelectedIndex = -1
        End If

        bLoading = False
        Return x

    End Function

    Public Sub PopulateMeds()
        Dim cdr As C1.Win.C1FlexGrid.Column
        Dim R As C1.Win.C1FlexGrid.Row
        Dim iStatus As Integer
        Dim iUpdated As Integer
        Dim strLastMedUpdate As String
        Dim sdr As SqlDataReader
        Dim strEnding As String
        Dim strResult As String
        Dim strSql As String
        Dim strSig As String
        Dim strMed As String
        Dim strStatus As String
        Dim formName As String
        Dim i As ListViewItem
        Dim discontinute As String
        Dim strDebug As String
        Dim iCount As Integer
        Dim tempList As String
        strLastMedUpdate = ""
        strSig = ""
        strMed = ""
        ' Removes every data row but keeps row 0, the header.
        Me.fgActiveMedication.Rows.RemoveRange(1, Me.fgActiveMedication.Rows.Count - 1)

        ' Rows are ordered by status ascending, then newest effective date first.
        strSql = "SELECT rxcui, medications_id, medication , dose , form , route ,frequency, effective_dt, closed_dt, pM.status, " & _
                 "last_med_update, quantity, quantity_unit, strength_value, strength_unit, pM.rcopia_id, ndc_code, rxnorm_id, rxnorm_id_type, " & _
        "other_notes, patient_notes, dose_unit, pM.ndc_code, pM.update_dt, pM.refills " & _
        " from patient_medications pM, patient p " & _
         " where pM.patient_id = " & gnCurrentPatientId.ToString & " AND p.patient_id = pM.patient_id"
        If Me.cbIncludeStopped.Checked = False Then
            ' Today.ToString("u") begins with the yyyy-MM-dd date, and the first 10 characters
            ' keep only that date. Medications with no stop date, or a stop date after today, are
            ' kept; one stopped today is hidden.
            strSql += " and (closed_dt is null OR closed_dt > '" & Today.ToString("u").Substring(0, 10) & "')"
        End If
        strSql += " order by pM.status ASC, effective_dt DESC "
        sdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        While sdr.Read
            strResult = ""
            strStatus = ""
            R = Me.fgActiveMedication.Rows.Add
            R.Item("rxcui") = sNullToEmpty(sdr("rxcui"))
            R.Item("medication_id") = CStr(sdr("medications_id"))
            R.Item("ndc") = sNullToEmpty(sdr("ndc_code"))
            ' The medication cell is built line by line. Example: medication Lisinopril, strength
            ' 10 mg, quantity 30 tablet, refills 2 gives "Lisinopril", a line break, then "10 mg,
            ' 30 tablet, refills: 2". With no strength or quantity, the refills text is added to
            ' the name line itself.
            strResult = sNullToEmpty(sdr("medication"))
            If sNullToEmpty(sdr("strength_value")) <> "" Or sNullToEmpty(sdr("quantity")) <> "" Then
                strResult += vbCrLf
                If sNullToEmpty(sdr("strength_value")) <> "" Then
                    strStatus = sNullToEmpty(sdr("strength_value")) & " " & sNullToEmpty(sdr("strength_unit"))
                End If
                If sNullToEmpty(sdr("quantity")) <> "" Then
                    If strStatus <> "" Then strStatus += ", "
                    strStatus += sNullToEmpty(sdr("quantity")) & " " & sNullToEmpty(sdr("quantity_unit"))
                End If
                strResult += strStatus
            End If
            If sNullToEmpty(sdr("refills")) <> "" Then
                strResult += ", refills: " & sNullToEmpty(sdr("refills"))
            End If
            If sNullToEmpty(sdr("other_notes")) <> "" Then
                strResult += vbCrLf & sNullToEmpty(sdr("other_notes"))
            End If
            ' Codes line: "NDC=x,RXNorm=y" when both are present, or just the one that exists.
            If gShowNDCRxNormCodes Then
                If sNullToEmpty(sdr("ndc_code")) <> "" Or sNullToEmpty(sdr("rxnorm_id")) <> "" Then
                    strResult += vbCrLf
                    If sNullToEmpty(sdr("ndc_code")) <> "" Then
                        strResult += "NDC=" & sNullToEmpty(sdr("ndc_code"))
                    End If
                    If sNullToEmpty(sdr("rxnorm_id")) <> "" Then
                        If sNullToEmpty(sdr("ndc_code")) <> "" Then strResult += ","
                        strResult += "RXNorm=" & sNullToEmpty(sdr("rxnorm_id"))
                    End If
                End If
            End If
            If sNullToEmpty(sdr("patient_notes")) <> "" Then
                strResult += vbCrLf & "Patient Notes: " & sNullToEmpty(sdr("patient_notes"))
            End If

            strSig = sNullToEmpty(sdr("frequency"))
            R.Item("medication") = strResult
            R.Item("dose") = sNullToEmpty(sdr("dose")) & " " & sNullToEmpty(sdr("dose_unit"))
            R.Item("form") = sNullToEmpty(sdr("form"))
            R.Item("route") = sNullToEmpty(sdr("route"))
            R.Item("frequency") = strSig
            ' A MinValue result from dtNullToEmpty is treated as no date, so the cell is left
            ' blank. A last-update date is added on a second line, prefixed "LU: ", unless it is
            ' MinValue or 1/1/1900.
            If dtNullToEmpty(sdr("effective_dt")) = DateTime.MinValue Then
                R.Item("effective_dt") = ""
            Else
                R.Item("effective_dt") = dtNullToEmpty(sdr("effective_dt")).ToShortDateString
                If dtNullToEmpty(sdr("update_dt")) <> Date.MinValue And dtNullToEmpty(sdr("update_dt")) <> #1/1/1900# Then
                    R.Item("effective_dt") = dtNullToEmpty(sdr("effective_dt")).ToShortDateString & vbCrLf & "LU: " & dtNullToEmpty(sdr("update_dt")).ToShortDateString
                End If
            End If
            If dtNullToEmpty(sdr("closed_dt")) = DateTime.MinValue Then
                R.Item("date_stopped") = ""
            Else
                R.Item("date_stopped") = dtNullToEmpty(sdr("closed_dt")).ToShortDateString
            End If
            R.Item("status") = CStr(sdr("status"))
            R.Item("rcopiaId") = sNullToEmpty(sdr("rcopia_id"))
            If gDrFirstEnabled Then
                If sNullToEmpty(sdr("rcopia_id")) = "" Then
                    R.Style = CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Styles("OldMed")
                End If
            End If
            ' Column 10 is last_med_update. Each row with a value overwrites strLastMedUpdate, so
            ' the title shows the value from the last such row in query order. If every row is
            ' null, the title shows no date.
            If Not sdr.IsDBNull(10) Then
                strLastMedUpdate = dtNullToEmpty(sdr(10)).ToString("g")
            End If
            'wrap all the info in a row
            CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).AutoSizeRow(R.Index)

        End While
        If gDrFirstEnabled = True Then Me.Text = WindowText & "    *Last Rcopia Update: " & strLastMedUpdate
        sdr.Close()

        CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Styles.Normal.WordWrap = True
        CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).AutoSizeRows()
        ' Remove is enabled whenever data rows exist. With gDrFirstEnabled,
        ' EnableDisableRemoveButton then narrows this based on the current row's rcopiaId.
        If CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Rows.Count > 1 Then
            Me.pbRemove.Enabled = True
            EnableDisableRemoveButton()
        Else
            Me.pbRemove.Enabled = False
        End If
        If gCertified Then GetImagesForInfoIcon(Me.fgActiveMedication)
    End Sub

    Private Sub pbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNew.Click
        ' Medication id 0 with no text opens the editor for a new entry. Its PopulateMeds event
        ' reloads this grid when it fires.
        Dim ae As New ActiveMedicationEdit(gnCurrentPatientId, Nothing, 0)
        AddHandler ae.PopulateMeds, AddressOf Me.PopulateMeds
        CenterWindowInTab(ae)
        ae.Show()
    End Sub

    Private Sub pbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEdit.Click
        ' Row 0 is the header, so a data row must be selected.
        If CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Row > 0 Then
            Dim s As String
            s = CStr(Me.fgActiveMedication(Me.fgActiveMedication.Row, "medication"))
            Dim ae As New ActiveMedicationEdit(gnCurrentPatientId, s, CInt(Me.fgActiveMedication.Item(Me.fgActiveMedication.Row, "medication_id")))
            CenterWindowInTab(ae)
            AddHandler ae.PopulateMeds, AddressOf Me.PopulateMeds

            ae.Show()
        Else
            MessageBox.Show("Please choose a row before pressing Edit")
        End If
    End Sub

    Private Sub fgActiveMedication_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgActiveMedication.DoubleClick
        Me.pbEdit.PerformClick()
    End Sub

    Private Sub cbIncludeStopped_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIncludeStopped.CheckedChanged
        PopulateMeds()
    End Sub

    Private Sub pbCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCompare.Click
        Dim mr As New MedicationRecon()
        CenterWindowInTab(mr)
        AddHandler mr.RepopulateMeds, AddressOf Me.PopulateMeds
        mr.Show()
    End Sub

    Private Sub pbManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManage.Click
        ' A provider is required, because cmbProvider_SelectedIndexChanged is what sets
        ' gRcopiaUserID from the chosen provider.
        If Me.cmbProvider.Text = "" Then
            MessageBox.Show("Please select a provider to continue")
        Else
            Dim r As New Rcopia("patient")

            ' Modal, so the reload and the decision check below run only after the dialog closes.
            r.ShowDialog()
            PopulateMeds()
            ClinicalDecision()
        End If
    End Sub

    Private Sub ClinicalDecision()
        Dim DS As New ArrayList
        ' A viewer opens only when the check returns at least one item; otherwise nothing is
        ' shown.
        DS = RunClinicalDecisions(gnCurrentPatientId)

        If DS.Count > 0 Then
            Dim CDV As New ClinicalDecisionsViewer(DS)
            CenterWindowInTab(CDV)
            CDV.Show()
        End If
    End Sub
    ''' <summary>
    ''' Preselects the provider whose rcopia_user_id matches the global gRcopiaUserID. Single quotes
    ''' are doubled so the id can sit inside the SQL string literal. If there is no match, or the id
    ''' is 0 or less, the combo is left as it was.
    ''' </summary>
    Private Sub SetProvider()
        Dim sdr As SqlDataReader
        Dim ProviderId As Integer
        Dim strSql As String
        If gRcopiaUserID = "" Then
            Me.cmbProvider.Text = ""
            Exit Sub
        End If
        strSql = "select provider_id from providers where rcopia_user_id = '" & gRcopiaUserID.Replace("'", "''") & "'"
        sdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        If sdr.Read Then
            ProviderId = intNullToEmpty(sdr(0))
            If ProviderId > 0 Then Me.cmbProvider.SelectedValue = ProviderId
        End If
        sdr.Close()
    End Sub
    Private Sub cmbProvider_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProvider.SelectedIndexChanged
        Dim sdr As SqlDataReader
        Dim strRcopiaUserId As String
        Dim strSql As String
        If bLoading Then
            Exit Sub
        End If
        ' Covers a cleared selection or typed text that matches no item.
        If Me.cmbProvider.Text = "" OrElse Me.cmbProvider.SelectedValue Is Nothing Then
            MessageBox.Show("You must select a provider")
            Exit Sub
        End If
        strSql = "select rcopia_user_id from providers where provider_id = " & Me.cmbProvider.SelectedValue.ToString
        sdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, strSql)
        If sdr.Read Then
            strRcopiaUserId = sNullToEmpty(sdr(0))
            ' An empty rcopia_user_id leaves the global unchanged, so the previous provider's id
            ' stays in effect.
            If strRcopiaUserId <> "" Then gRcopiaUserID = strRcopiaUserId
        End If
        sdr.Close()
    End Sub

    Private Sub fgActiveMedication_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgActiveMedication.Click
        EnableDisableRemoveButton()
        InfoButton()
    End Sub

    Private Sub InfoButton()
        Dim c As C1.Win.C1FlexGrid.C1FlexGrid = Me.fgActiveMedication
        ' Only a click that lands in column 0 opens the info lookup for the clicked grid; clicks
        ' elsewhere just update the Remove button.
        If c.MouseCol = 0 Then
            LaunchMedline(1, c)
        End If
    End Sub

    Private Sub pbRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbRemove.Click
        Dim strSql As String

        If CType(Me.fgActiveMedication, C1.Win.C1FlexGrid.C1FlexGrid).Row > 0 Then
            ' Two confirmations are required because the row is deleted from patient_medications
            ' outright, not given a stop date. The delete also filters on the current patient id.
            If MessageBox.Show("Are you sure you wish to delete the selected medication?", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                If MessageBox.Show("Are you sure you wish to delete the selected medication?  This will remove the medication from the system.", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                    strSql = "delete from patient_medications where patient_id = " & gnCurrentPatientId.ToString & " and medications_id = " & CStr(Me.fgActiveMedication.Item(Me.fgActiveMedication.Row, "medication_id"))
                    dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, strSql)
                    Me.PopulateMeds()
                End If
            End If
        Else
            MessageBox.Show("Please select a row before trying to Delete a medication.")
        End If
    End Sub

    Private Sub EnableDisableRemoveButton()
        If gDrFirstEnabled = True Then
            ' When gDrFirstEnabled is set, only rows with no rcopiaId can be deleted locally.
            ' Otherwise the Enabled state set by the caller is left as it is.
            If Me.fgActiveMedication.Item(Me.fgActiveMedication.Row, "rcopiaId") = "" Then
                Me.pbRemove.Enabled = True
            Else
                Me.pbRemove.Enabled = False
            End If
        End If
    End Sub
End Class
