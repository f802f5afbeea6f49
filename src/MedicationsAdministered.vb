' Shows the current patient's administered medications in a grid, read from
' patient_meds_administered, and lets the user add, edit, remove or, when gDrFirstEnabled is set,
' manage them through the Rcopia dialog. The constructor chooses which buttons are shown and
' preselects the provider. LoadComplete sets up the grid columns and styles and then does the
' first fill. PopulateMeds is the one refresh path: the edit form raises an event wired to it, and
' the stopped filter, removal and the manage dialog call it after data changes. The bLoading flag
' keeps the provider combo's handler inactive until that first fill is done.
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports melralin.solutions.globals
Imports Melralin.Solutions.swdbhelper
Imports System.Web
Imports ExternalInterfaces
Public Class MedicationsAdministered
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    ''' <summary>
    ''' Stays True until LoadComplete has filled the grid, so the combo selection changes raised by
    ''' LoadComboBox and SetProvider in the constructor return early without prompting or querying.
    ''' </summary>
    Dim bLoading As Boolean = True
    ''' <summary>
    ''' The base caption is kept so that each refresh can append the last update time to it instead
    ''' of stacking one suffix on another.
    ''' </summary>
    Dim WindowText As String
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' With gDrFirstEnabled set, adding and editing are done in the Rcopia manage dialog, so
        ' New and Edit are hidden and the provider picker is shown, preset from gRcopiaUserID.
        If gDrFirstEnabled Then
            pbManage.Visible = True
            pbEdit.Visible = False
            pbNew.Visible = False

            lblRcopiaProvider.Visible = True
            cmbProvider.Visible = True
            cmbProvider.LoadComboBox()
            SetProvider()

        End If

        WindowText = Me.Text

    End Sub
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        ' Column indices match the cells PopulateMeds writes: 0 is rxcui, 7 is the effective date
        ' and 8 is the stopped date, which starts hidden.
        fgActiveMedication.Cols(0).Caption = "RxNorm" + vbCrLf + "Code"
        fgActiveMedication.Cols(7).Caption = "Date"
        fgActiveMedication.Cols(8).Caption = "Date" + vbCrLf + "Stopped"
        fgActiveMedication.Cols(8).Visible = False
        fgActiveMedication.AutoSizeRow(0)
        If Not gRxNormDatabaseAvailable Then
            fgActiveMedication.Cols(0).Visible = False
        End If

        ' The "OldMed" style has to exist before PopulateMeds runs, because it looks the style up
        ' by name for rows that have no rcopia_id.
        fgActiveMedication.Styles.Add("OldMed")
        fgActiveMedication.Styles.Item("OldMed").BackColor = Color.LightSalmon

        FixNoKnowMedications(gnCurrentPatientId)

        PopulateMeds()
        ' Cleared only after the first fill, so from here on a provider change updates
        ' gRcopiaUserID.
        bLoading = False
    End Function

    ''' <summary>
    ''' Rebuilds the whole grid from the database, one row per record, with multiline text in the
    ''' medication and frequency cells.
    ''' </summary>
    Sub PopulateMeds()

        Dim g As String
        Dim drg As SqlDataReader
        Dim r As Row
        Dim dosage As String = ""
        Dim dosageType As String = ""
        Dim LastMedRcopiaUpdate As String = ""

        ' Row 0 is the header. All rows below it are removed, so each call starts from an empty
        ' grid.
        fgActiveMedication.Rows.RemoveRange(1, fgActiveMedication.Rows.Count - 1)


        g = "SELECT rxcui, medications_id, medication , dose , form , route ,frequency, effective_dt, closed_dt, pM.status, last_med_update, quantity, quantity_unit, strength_value, strength_unit, pM.rcopia_id, ndc_code, rxnorm_id, rxnorm_id_type, other_notes, patient_notes, dose_unit  " + _
            "from patient_meds_administered pM, patient p " + _
            " where pM.patient_id = " & gnCurrentPatientId.ToString & " AND p.patient_id = pM.patient_id"
        If Not cbIncludeStopped.Checked Then
            ' The first ten characters of the "u" format are the year-month-day part. Because the
            ' test is strictly greater than today, a medication closed today is left out.
            g = g + " and (closed_dt is null OR closed_dt > '" & Today.ToString("u").Substring(0, 10) & "')"
        End If
        g = g + " order by pM.status ASC, effective_dt DESC "

        drg = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, g)

        Do While drg.Read
            Dim medText As String = ""
            Dim strengthAndQuantinfo As String = ""
            r = fgActiveMedication.Rows.Add()
            r(0) = drg("rxcui")
            r(1) = CType(drg("medications_id"), String)
            medText = sNullToEmpty(drg("medication"))
            ' Adds a second line. For example, strength 500 mg and quantity 30 tablets give "500
            ' mg, 30 tablets". With only a quantity there is no leading comma.
            If sNullToEmpty(drg("strength_value")) <> "" Or sNullToEmpty(drg("quantity")) <> "" Then
                medText = medText + vbCrLf
                If sNullToEmpty(drg("strength_value")) <> "" Then strengthAndQuantinfo = sNullToEmpty(drg("strength_value")) + " " + sNullToEmpty(drg("strength_unit"))
                If sNullToEmpty(drg("quantity")) <> "" Then
                    If strengthAndQuantinfo <> "" Then strengthAndQuantinfo = strengthAndQuantinfo + ", "
                    strengthAndQuantinfo = strengthAndQuantinfo + sNullToEmpty(drg("quantity")) + " " + sNullToEmpty(drg("quantity_unit"))
                End If
                medText = medText + strengthAndQuantinfo
            End If
            If sNullToEmpty(drg("other_notes")) <> "" Then medText += (vbCrLf + sNullToEmpty(drg("other_notes")))
            ' The codes line appears only when gShowNDCRxNormCodes is set, and a comma is added
            ' only when both NDC and RxNorm are present.
            If gShowNDCRxNormCodes Then
                If sNullToEmpty(drg("ndc_code")) <> "" Or sNullToEmpty(drg("rxnorm_id")) <> "" Then
                    medText += vbCrLf
                    If sNullToEmpty(drg("ndc_code")) <> "" Then medText += "NDC=" + sNullToEmpty(drg("ndc_code"))
                    If sNullToEmpty(drg("rxnorm_id")) <> "" Then
                        If sNullToEmpty(drg("ndc_code")) <> "" Then medText += ","
                        medText += "RXNorm=" + sNullToEmpty(drg("rxnorm_id"))
                    End If
                End If
            End If


            ' Frequency and patient notes share column 6. A line break is put between them only
            ' when both are present.
            dosageType = sNullToEmpty(drg("frequency"))
            If sNullToEmpty(drg("patient_notes")) <> "" Then
                If dosageType <> "" Then dosageType += vbCrLf
                dosageType += sNullToEmpty(drg("patient_notes"))
            End If
            r(2) = medText
            r(3) = sNullToEmpty(drg("dose")) + " " + sNullToEmpty(drg("dose_unit"))
            r(4) = sNullToEmpty(drg("form"))
            r(5) = sNullToEmpty(drg("route"))
            r(6) = dosageType

            ' A Date.MinValue result is treated as no date and leaves the cell blank.
            If dtNullToEmpty(drg("effective_dt")) = Date.MinValue Then
                r(7) = ""
            Else
                r(7) = dtNullToEmpty(drg("effective_dt")).ToShortDateString
            End If
            If dtNullToEmpty(drg("closed_dt")) = Date.MinValue Then
                r(8) = ""
            Else
                r(8) = dtNullToEmpty(drg("closed_dt")).ToShortDateString
            End If
            r(9) = CType(drg("status"), String)
            r(10) = sNullToEmpty(drg("rcopia_id"))
            ' Records without an rcopia_id are shaded only when gDrFirstEnabled is set.
            If gDrFirstEnabled Then
                If sNullToEmpty(drg("rcopia_id")) = "" Then
                    r.Style = fgActiveMedication.Styles.Item("OldMed")
                End If
            End If
            ' Ordinal 10 is last_med_update in the SELECT list. The value kept comes from the last
            ' row read in status and date order, not the latest time. If no row has one, the title
            ' shows an empty time.
            If Not drg.IsDBNull(10) Then
                LastMedRcopiaUpdate = dtNullToEmpty(drg(10)).ToString("g")
            End If
            fgActiveMedication.AutoSizeRow(r.Index)
        Loop
        If gDrFirstEnabled Then
            Me.Text = WindowText + "    *Last Rcopia Update: " + LastMedRcopiaUpdate
        End If
        drg.Close()

        ' Word wrap has to be on before the final AutoSizeRows so that each row grows to fit its
        ' multiline cells.
        fgActiveMedication.Styles.Normal.WordWrap = True
        fgActiveMedication.AutoSizeRows()
    End Sub

    Private Sub pbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNew.Click
        ' Nothing and 0 open the edit form for a new record. ZTableName points the form at the
        ' administered table, and the handler refreshes this grid when the form raises
        ' PopulateMeds. The form is modeless.
        Dim frmMM As New ActiveMedicationEdit(gnCurrentPatientId, Nothing, 0)
        frmMM.ZTableName = "patient_meds_administered"
        AddHandler frmMM.PopulateMeds, AddressOf PopulateMeds
        CenterWindowInTab(frmMM)
        frmMM.Show()
    End Sub

    Private Sub pbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEdit.Click

        ' Row 0 is the header, so only a data row counts. Column 2 holds the multiline display
        ' text and column 1 holds medications_id.
        If fgActiveMedication.Row > 0 Then
            Dim frmMM As ActiveMedicationEdit
            Dim sName As String = CType(fgActiveMedication.Item(fgActiveMedication.Row, 2), String)
            frmMM = New ActiveMedicationEdit(gnCurrentPatientId, sName, CType(fgActiveMedication.Item(fgActiveMedication.Row, 1), Integer))
            frmMM.ZTableName = "patient_meds_administered"
            CenterWindowInTab(frmMM)
            AddHandler frmMM.PopulateMeds, AddressOf PopulateMeds
            frmMM.Show()
        Else
            MessageBox.Show("Please choose a row before pressing Edit")
        End If

    End Sub

    Private Sub fgActiveMedication_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgActiveMedication.DoubleClick
        pbEdit.PerformClick()
    End Sub

    Private Sub cbIncludeStopped_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIncludeStopped.CheckedChanged
        PopulateMeds()
    End Sub

    Private Sub pbManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManage.Click
        Dim frmRC As Rcopia

        ' ShowDialog blocks, so PopulateMeds runs only after the dialog is closed and picks up any
        ' changes made in it.
        frmRC = New Rcopia("manage_medications")
        frmRC.MedicationsAdministered = True
        frmRC.ShowDialog()

        PopulateMeds()

    End Sub
    ''' <summary>
    ''' Looks up the provider whose rcopia_user_id matches gRcopiaUserID and selects it. A blank id
    ''' clears the text, and no match or a provider_id of zero or less leaves the selection as it
    ''' is.
    ''' </summary>
    Private Sub SetProvider()
        Dim drg As SqlClient.SqlDataReader
        Dim cmd As String
        Dim providerId As Integer

        If gRcopiaUserID = "" Then
            cmbProvider.Text = ""
        Else
            cmd = "select provider_id from providers where rcopia_user_id = @rcopia_user_id"
            drg = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, cmd, New SqlParameter("@rcopia_user_id", gRcopiaUserID))
            If drg.Read Then
                providerId = intNullToEmpty(drg(0))
                If providerId > 0 Then
                    cmbProvider.SelectedValue = providerId
                End If
            End If
            drg.Close()
        End If
    End Sub


    Private Sub cmbProvider_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProvider.SelectedIndexChanged
        Dim drg As SqlClient.SqlDataReader
        Dim cmd As String
        Dim rcopia_id As String

        ' The first check skips the changes made during construction. After that, an empty
        ' selection is refused with a prompt.
        If bLoading Then Exit Sub
        If cmbProvider.Text = "" OrElse cmbProvider.SelectedValue Is Nothing Then
            MessageBox.Show("You must select a provider")
            Exit Sub
        End If
        cmd = "select rcopia_user_id from providers where provider_id = " & cmbProvider.SelectedValue.ToString
        drg = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, cmd)
        If drg.Read Then
            rcopia_id = sNullToEmpty(drg(0))
            ' An empty rcopia_user_id leaves gRcopiaUserID as it was, so the previous value still
            ' applies.
            If rcopia_id <> "" Then gRcopiaUserID = rcopia_id
        End If
        drg.Close()

    End Sub

    Private Sub fgActiveMedication_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgActiveMedication.Click
    End Sub

    Private Sub pbRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRemove.Click
        If fgActiveMedication.Row > 0 Then
            ' Two confirmations are needed before the delete. It is keyed by the current patient
            ' and the medications_id in column 1, and the grid is then rebuilt.
            If MessageBox.Show("Are you sure you wish to delete the selected administered medication?", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                If MessageBox.Show("Are you sure you wish to delete the selected administered medication?  This will remove the medication from the system.", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                    Dim strSql As String
                    strSql = "delete from patient_meds_administered where patient_id = " & gnCurrentPatientId.ToString & " and medications_id = " & CType(fgActiveMedication.Item(fgActiveMedication.Row, 1), String)
                    dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, strSql)
                    PopulateMeds()
                End If
            End If
        Else
            MessageBox.Show("Please select a row before trying to Delete a medication.")
        End If
    End Sub

    ''' <summary>
    ''' With gDrFirstEnabled set, Remove is enabled only for rows whose column 10 (rcopia_id) is
    ''' empty. Otherwise the button's state is not changed.
    ''' </summary>
    Private Sub EnableDisableRemoveButton()
        If gDrFirstEnabled Then
            If fgActiveMedication.Item(fgActiveMedication.Row, 10) = "" Then
                pbRemove.Enabled = True
            Else
                pbRemove.Enabled = False
            End If
        End If
    End Sub


End Class
