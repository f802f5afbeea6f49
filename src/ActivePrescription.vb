' Shows the current patient's prescriptions in a grid and lets the user pick the prescribing
' provider before opening the Rcopia dialog. The constructor loads the provider list and
' preselects the provider whose Rcopia user id matches gRcopiaUserID. LoadComplete then sets
' column headers and styles and fills the grid through PopulateMeds. The bLoading flag stays True
' until LoadComplete finishes, so selection changes made during setup never write back to
' gRcopiaUserID. After the Rcopia dialog closes, the grid is rebuilt and clinical decision checks
' run for the patient.
Option Explicit On

Imports System.Windows.Forms
Imports System.Data.SqlClient

Imports melralin.solutions.swdbhelper
Imports melralin.solutions.globals

Imports C1.Win.C1FlexGrid

Imports swClinicalDecisions

Public Class ActivePrescription
	Inherits melralin.solutions.swfrmStandard.swfrmStandard
    ''' <summary>
    ''' Read by cmbProvider_SelectedIndexChanged, which ignores every selection change until
    ''' LoadComplete sets this to False.
    ''' </summary>
    Private bLoading As Boolean = True 'allows prevention of running code on load
	''' <summary>
	''' Holds the original title so PopulateMeds can rebuild the caption from it, rather than
	''' stacking another "Last Rcopia Update" suffix on each refresh.
	''' </summary>
	Private WindowText As String
    Public Sub New()
        Me.InitializeComponent()
        WindowText = Me.Text
        ' The combo must be filled before SetProvider assigns SelectedValue, or there is no item
        ' to match.
        cmbProvider.LoadComboBox()
        SetProvider()

        ' Hides the info column when not certified, matching the gCertified check before
        ' GetImagesForInfoIcon.
        If Not swglobals.gCertified Then
            fgActiveMedication.Cols("info").Visible = False
        End If
    End Sub

	Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        Dim bRetcode As Boolean

        ' Columns are addressed by index here but by name in PopulateMeds. AutoSizeRow(0) makes
        ' the header row tall enough for the two-line captions.
        fgActiveMedication.Cols(1).Caption = "RxNorm" & vbCrLf & "Code"
        fgActiveMedication.Cols(8).Caption = "Date" & vbCrLf & "Created"
        fgActiveMedication.Cols(9).Caption = "Date" & vbCrLf & "Stopped"
        fgActiveMedication.AutoSizeRow(0)

        If gRxNormDatabaseAvailable = False Then
            fgActiveMedication.Cols(1).Visible = False
        End If

        'Create style for old med
        fgActiveMedication.Styles.Add("OldMed")
        ' Must exist before PopulateMeds runs, because rows without an Rcopia id are given this
        ' style there.
        fgActiveMedication.Styles("OldMed").BackColor = Color.LightSalmon

        FixNoKnowMedications(gnCurrentPatientId)
        PopulateMeds()
        ' This fires cmbProvider_SelectedIndexChanged while bLoading is still True, so
        ' gRcopiaUserID keeps its value. The empty text then makes pbManage_Click ask for a
        ' provider.
        If gDrFirstEnabled Then cmbProvider.SelectedIndex = -1 'default text to null
        bLoading = False

        Return bRetcode
	End Function
    Sub PopulateMeds()
        Dim s As String = ""
        Dim sNotesHold As String = ""
        Dim sFrequency As String = ""
        Dim drActive As SqlDataReader


        ' Removes every row except the header row 0; with only the header present the count is
        ' zero and nothing is removed.
        fgActiveMedication.Rows.RemoveRange(1, fgActiveMedication.Rows.Count - 1)

        Dim sSQL As String = "SELECT rxcui, prescription_id, medication , dose , form , route ,frequency, created_dt, " & _
            "closed_dt, pM.status, " & _
            "last_med_update, quantity, quantity_unit, strength_value, strength_unit, " & _
            "pM.rcopia_id, ndc_code, rxnorm_id, rxnorm_id_type, other_notes, patient_notes, " & _
        "dose_unit, pM.ndc_code, pM.update_dt, pM.refills, completion_action " & _
        " from patient_prescriptions pM, patient p " & _
        " where pM.patient_id = " & gnCurrentPatientId.ToString & " AND p.patient_id = pM.patient_id"

        ' Format "u" begins with yyyy-MM-dd, so the first 10 characters are today's date at
        ' midnight. Rows still open, or closing after that moment, are kept.
        If Not cbIncludeStopped.Checked Then sSQL += " and (closed_dt is null OR closed_dt > '" & Today.ToString("u").Substring(0, 10) & "')"

        sSQL += " order by pM.status ASC, effective_dt DESC "

        drActive = dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, sSQL)

        While drActive.Read()
            Dim sMedHold As String = ""
            Dim sQuanDoseHold As String = ""
            Dim dtLU As Date

            ' Cells are set by column key, so the grid's column names must match these strings.
            Dim newRow As Row = fgActiveMedication.Rows.Add
            newRow.Item("rxcui") = sNullToEmpty(drActive("rxcui"))
            newRow.Item("medication_id") = CStr(drActive("prescription_id"))
            newRow.Item("ndc") = swglobals.sNullToEmpty(drActive("ndc_code"))

            sMedHold = swglobals.sNullToEmpty(drActive("medication"))

            ' Example: medication "X", strength 10 mg, quantity 30 tablet and refills 2 give "X",
            ' a line break, then "10 mg, 30 tablet, refills: 2". Without strength or quantity, the
            ' refills text joins the name line.
            If swglobals.sNullToEmpty(drActive("strength_value")) <> "" Or swglobals.sNullToEmpty(drActive("quantity")) <> "" Then
                sMedHold &= vbCrLf
                If swglobals.sNullToEmpty(drActive("strength_value")) <> "" Then sQuanDoseHold = swglobals.sNullToEmpty(drActive("strength_value")) & " " & swglobals.sNullToEmpty(drActive("strength_unit"))
                If swglobals.sNullToEmpty(drActive("quantity")) <> "" Then
                    If sQuanDoseHold <> "" Then sQuanDoseHold &= ", "
                    sQuanDoseHold &= swglobals.sNullToEmpty(drActive("quantity")) & " " & swglobals.sNullToEmpty(drActive("quantity_unit"))
                End If

                sMedHold &= sQuanDoseHold
            End If

            If swglobals.sNullToEmpty(drActive("refills")) <> "" Then sMedHold &= ", refills: " & swglobals.sNullToEmpty(drActive("refills"))

            If swglobals.sNullToEmpty(drActive("other_notes")) <> "" Then
                sMedHold &= vbCrLf & swglobals.sNullToEmpty(drActive("other_notes"))
            End If

            ' Adds a separate NDC/RXNorm line, comma-joined when both codes exist.
            If gShowNDCRxNormCodes Then 'can't show info button, but may have code from e.g. dx import, etc
                If swglobals.sNullToEmpty(drActive("ndc_code")) <> "" Or swglobals.sNullToEmpty(drActive("rxnorm_id")) <> "" Then
                    sMedHold &= vbCrLf
                    If swglobals.sNullToEmpty(drActive("ndc_code")) <> "" Then sMedHold &= "NDC=" & swglobals.sNullToEmpty(drActive("ndc_code"))
                    If swglobals.sNullToEmpty(drActive("rxnorm_id")) <> "" Then
                        If swglobals.sNullToEmpty(drActive("ndc_code")) <> "" Then sMedHold &= ","
                        sMedHold &= "RXNorm=" & swglobals.sNullToEmpty(drActive("rxnorm_id"))
                    End If
                End If
            End If

            ' Patient notes go on a new line under the frequency, or stand alone when the
            ' frequency is empty.
            sFrequency = swglobals.sNullToEmpty(drActive("frequency"))
            If Not swglobals.sNullToEmpty(drActive("patient_notes")) = "" Then
                If Not sFrequency = "" Then sFrequency &= vbCrLf
                sFrequency &= swglobals.sNullToEmpty(drActive("patient_notes"))
            End If

            newRow.Item("medication") = sMedHold
            newRow.Item("dose") = swglobals.sNullToEmpty(drActive("dose")) & " " & swglobals.sNullToEmpty(drActive("dose_unit"))
            newRow.Item("form") = swglobals.sNullToEmpty(drActive("form"))
            newRow.Item("route") = swglobals.sNullToEmpty(drActive("route"))
            newRow.Item("frequency") = sFrequency

            ' A Date compared with Nothing is compared with Date.MinValue, so this branch covers a
            ' created_dt that dtNullToEmpty returned as empty.
            If swglobals.dtNullToEmpty(drActive("created_dt")) = Nothing Then
                newRow.Item("effective_dt") = ""
            Else
                newRow.Item("effective_dt") = swglobals.dtNullToEmpty(drActive("created_dt")).ToShortDateString
                ' Adds the "LU:" line only when update_dt is neither Date.MinValue nor the literal
                ' compared here.
                If swglobals.dtNullToEmpty(drActive("update_dt")) <> Date.MinValue And swglobals.dtNullToEmpty(drActive("update_dt")) <> #1/1/1900# Then
                    newRow.Item("effective_dt") = swglobals.dtNullToEmpty(drActive("created_dt")).ToShortDateString & vbCrLf & "LU: " & swglobals.dtNullToEmpty(drActive("update_dt")).ToShortDateString
                End If
                ' The completion action is appended only inside this branch, so it is not shown
                ' when created_dt is empty.
                If Not swglobals.sNullToEmpty(drActive("completion_action")) = "" Then
                    newRow.Item("effective_dt") = newRow.Item("effective_dt") + vbCrLf + swglobals.sNullToEmpty(drActive("completion_action"))
                End If
            End If

            If swglobals.dtNullToEmpty(drActive("closed_dt")) = Nothing Then
                newRow.Item("date_stopped") = ""
            Else
                newRow.Item("date_stopped") = swglobals.dtNullToEmpty(drActive("closed_dt")).ToShortDateString
            End If

            newRow.Item("status") = CStr(drActive("status"))
            newRow.Item("rcopiaId") = sNullToEmpty(drActive("rcopia_id"))

            If gDrFirstEnabled Then
                ' With DrFirst enabled, a prescription lacking an Rcopia id is highlighted with
                ' the OldMed style.
                If swglobals.sNullToEmpty(drActive("rcopia_id")) = "" Then newRow.Style = Me.fgActiveMedication.Styles("OldMed")
            End If

            'Store Rcopia update time
            If Not drActive.IsDBNull(10) Then
                dtLU = dtNullToEmpty(drActive.Item(10))
                s = dtLU.ToString("g")
            End If

            fgActiveMedication.AutoSizeRow(newRow.Index)
        End While

        ' Rebuilt from WindowText on each call. If no row had last_med_update, s stays empty.
        If gDrFirstEnabled Then Me.Text = WindowText & "    *Last Rcopia Update: " & s

        'close down
        drActive.Close()

        ' Word wrap must be on before AutoSizeRows, or the multi-line cells would not grow taller.
        fgActiveMedication.Styles.Normal.WordWrap = True
        fgActiveMedication.AutoSizeRows()

        ' for performance, we only get the images row-by-row, rather than all rows when scrolling
        If gCertified Then GetImagesForInfoIcon(fgActiveMedication)

    End Sub

    ''' <summary>
    ''' The checkbox changes the WHERE clause, so the whole grid is queried again.
    ''' </summary>
    Private Sub cbIncludeStopped_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbIncludeStopped.CheckedChanged
        PopulateMeds()
    End Sub

    ''' <summary>
    ''' The empty-text check blocks the dialog both before any choice and after LoadComplete clears
    ''' the selection.
    ''' </summary>
    Private Sub pbManage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbManage.Click
        If cmbProvider.Text = "" Then
            MessageBox.Show("Please select a provider to continue")
            Exit Sub
        End If

        Dim oRcopia As New Rcopia("patient")
        oRcopia.CalledByPrescriptions = True
        oRcopia.ShowDialog()

        ' The grid is rebuilt after the modal dialog closes, then the clinical checks run on the
        ' updated data.
        PopulateMeds()
        ClinicalDecision()
    End Sub

    Private Sub ClinicalDecision()
        Dim CDs As New ArrayList
        ' The viewer opens, non-modally, only when at least one result comes back.
        CDs = RunClinicalDecisions(gnCurrentPatientId)

        If CDs.Count > 0 Then
            Dim oCDV As New ClinicalDecisionsViewer(CDs)
            CenterWindowInTab(oCDV)
            oCDV.Show()
        End If
    End Sub

    ''' <summary>
    ''' An empty gRcopiaUserID clears the combo. Otherwise the matching provider is selected, and
    ''' only when the lookup returns an id above zero. Called from the constructor while bLoading is
    ''' True, so the change handler does not write back.
    ''' </summary>
    Private Sub SetProvider()
        Dim drPrivacy As SqlDataReader
        Dim sSQL As String
        Dim nProviderId As Integer

        If gRcopiaUserID = "" Then
            cmbProvider.Text = ""
            Exit Sub
        End If

        sSQL = "select provider_id from providers where rcopia_user_id = @rcopia_user_id"
        drPrivacy = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL, New SqlParameter("@rcopia_user_id", gRcopiaUserID))

        If drPrivacy.Read Then
            nProviderId = intNullToEmpty(drPrivacy(0))

            If nProviderId > 0 Then cmbProvider.SelectedValue = nProviderId
        End If

        drPrivacy.Close()
    End Sub

    Private Sub cmbProvider_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbProvider.SelectedIndexChanged
        Dim drPrivacy As SqlDataReader
        Dim sSQL As String
        Dim sRcopiaUSerID As String

        ' Setup code changes the selection, and letting the handler run then would overwrite the
        ' global user id.
        If bLoading Then Exit Sub   'don't let the rcopia user id change on load
        If cmbProvider.Text = "" OrElse cmbProvider.SelectedValue Is Nothing Then
            MessageBox.Show("You must select a provider")
            Exit Sub
        End If
        sSQL = "select rcopia_user_id from providers where provider_id = @provider_id"
        drPrivacy = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL, New SqlParameter("@provider_id", cmbProvider.SelectedValue.ToString))

        If drPrivacy.Read Then
            sRcopiaUSerID = sNullToEmpty(drPrivacy(0))

            ' A provider with no Rcopia id leaves gRcopiaUserID at its previous value rather than
            ' blanking it.
            If sRcopiaUSerID <> "" Then gRcopiaUserID = sRcopiaUSerID
        End If

        drPrivacy.Close()
    End Sub

    Private Sub fgActiveMedication_Click(sender As Object, e As System.EventArgs) Handles fgActiveMedication.Click
        InfoButton()
    End Sub

    Private Sub InfoButton()
        ' Column 0 is the info icon column. The check uses the column under the mouse, not the
        ' selected cell.
        If fgActiveMedication.MouseCol = 0 Then
            LaunchMedline(1, fgActiveMedication)
        End If
    End Sub
End Class
