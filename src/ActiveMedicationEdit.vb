' Edits one patient medication record on a standard save form, offering names from the RxNorm
' terms table when that database is available and from the practice's medications table. The
' constructor loads both sources into parallel lists and fills the medication combo from them.
' Choosing a name fills form, dose, route, rxcui and generic name, either directly or through a
' grid of RxNorm variants. The base form drives the rest: LoadComplete sets defaults after
' binding, SaveBegin writes the chosen name and status rules into the bound row, and SaveComplete
' notifies listeners and runs clinical decision checks.
Option Strict Off
Option Explicit On


Imports System.Data.SqlClient
Imports Melralin.Solutions.globals.swglobals
Imports Melralin.Solutions.swdbhelper.dbHelper
Imports System.Linq

Public Class ActiveMedicationEdit
    Inherits Melralin.solutions.swfrmStandardSave.swfrmStandardSave

    ''' <summary>
    ''' Raised after every save so a listener can reload its own medication list.
    ''' </summary>
    Public Event PopulateMeds()
    Dim strCustReact As String
    ''' <summary>
    ''' Stays True until LoadComplete finishes, so status changes made while the form loads leave
    ''' the stop date alone.
    ''' </summary>
    Dim binitialize As Boolean = True
    ''' <summary>
    ''' These lists are parallel: one index is one drug row. RxNorm rows fill every list, with an
    ''' empty frequency. Practice rows fill only display name, strength, form, route, rxcui, generic
    ''' name, frequency and tty.
    ''' </summary>
    Dim arRXCUI As New ArrayList
    Dim arGENERIC_RXCUI As New ArrayList
    Dim arTTY As New ArrayList
    Dim arFULL_NAME As New ArrayList
    Dim arRXN_DOSE_FORM As New ArrayList
    Dim arFULL_GENERIC_NAME As New ArrayList
    Dim arBRAND_NAME As New ArrayList
    Dim arDISPLAY_NAME As New ArrayList
    Dim arROUTE As New ArrayList
    Dim arNEW_DOSE_FORM As New ArrayList
    Dim arSTRENGTH As New ArrayList
    Dim arDISPLAY_NAME_SYNONYM As New ArrayList
    Dim arGENERIC_SIMPLE As New ArrayList
    Dim arFAVORITES As New ArrayList
    Dim arFREQUENCY As New ArrayList

    ' Initializes a new instance of the ActiveMedicationEdit class.
    ' param name="pnPatientId" type="Integer"</param>
    ' param name="strCustomMed" type="String"</param>
    ' param name="pnMedicationId" type="Integer"</param>
    Public Sub New(ByVal pnPatientId As Integer, ByVal strCustomMed As String, ByVal pnMedicationId As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The lists must be filled before LoadMedications runs, because it builds the combo items
        ' from them.
        LoadRxTerms()
        LoadMedications()
        If pnMedicationId = 0 Then
            Me.Text = "Add New Medication"
        Else
            Me.Text = "Edit Existing Medication "
        End If
        Me.txtPatientId.Text = pnPatientId.ToString
        Me.txtMedId.Text = pnMedicationId.ToString
        Me.cmbMedication.Text = strCustomMed

        'load combo lists
        Me.cmbStatus.LoadComboBox()

        ' Without RxNorm only practice rows are loaded, so the variant grid and its prompt are
        ' hidden and the form is shortened.
        If Not gRxNormDatabaseAvailable Then
            Me.Height = 380
            Me.fgMedOption.Visible = False
            Me.txtChooseVariation.Visible = False
        End If

    End Sub

    Public Overrides Function LoadComplete(ByVal NewForm As Boolean) As Boolean
        'after loading the form, make sure the trigger event doesn't fire
        dtpEffectiveDt.bInitializing = False
        dtpEffectiveDt.bStayFalse = False

        dtpStopDate.bInitializing = False
        dtpStopDate.bStayFalse = False

        dtpStopDate.Enabled = False

        ' A new record starts Active, with today as the effective date written to both the bound
        ' row and the picker so the two agree.
        If bNew Then ' case of adding a new Active Medication
            cmbStatus.Text = "Active"
            dtpEffectiveDt.Checked = True ' effective date = today
            BindingContext(myDataset, ZTableName).Current()("effective_dt") = Today()
            dtpEffectiveDt.Value = Today()
        Else
            ' The caller passes the list's display text (name plus strength, refills, notes lines): the
            ' record's own name is shown and saved, and its stored details are kept.
            RemoveHandler cmbMedication.SelectedIndexChanged, AddressOf cmbMedication_SelectedIndexChanged
            cmbMedication.Text = txtMedication.Text
            AddHandler cmbMedication.SelectedIndexChanged, AddressOf cmbMedication_SelectedIndexChanged
            ' The stop date is shown and enabled only for an existing record that is already
            ' InActive. Otherwise it stays disabled as set above.
            If cmbStatus.Text = "InActive" Then
                dtpStopDate.Visible = True
                labCloseDt.Visible = True
                dtpStopDate.Enabled = True
            End If

        End If
        ' From here on, cmbStatus_SelectedValueChanged acts on status changes.
        binitialize = False
    End Function

    '---------------------------------------------------------------------
    ' NAME: GetNewKey
    '
    ' DESCRIPTION: Sets the key ID field so the software can determine
    '               if a record should be added or updated
    '---------------------------------------------------------------------
    Public Overrides Function GetNewKey() As Boolean
        ' GetKey supplies the next medications_id for the table, and it is stored in the current
        ' bound row.
        BindingContext(myDataset, ZTableName).Current()("medications_id") = GetKey(ZTableName, "medications_id" _
                                                        )
        Return True
    End Function

    Public Overrides Function SaveComplete() As Boolean

        RaiseEvent PopulateMeds()

        Dim arrChildAlerts As New ArrayList
        ' Decision rules run for the global current patient, not the id in txtPatientId. The
        ' viewer opens only when at least one alert comes back.
        arrChildAlerts = RunClinicalDecisions(gnCurrentPatientId)


        If arrChildAlerts.Count > 0 Then
            Dim objChildAlerts As New swClinicalDecisions.ClinicalDecisionsViewer(arrChildAlerts)
            CenterWindowInTab(objChildAlerts)
            objChildAlerts.Show()
        End If
    End Function


    Public Overrides Function ValidateForm() As Boolean


        ' Each failed check adds a message through AddErrorMessage. The function itself returns
        ' True in every case.
        If Me.cmbMedication.Text = vbNullString Then
            Me.AddErrorMessage("Please enter a value for the Medication field.")
        End If

        If Me.cmbStatus.Text = vbNullString Then
            Me.AddErrorMessage("Please enter a value for the status field.")
        End If

        If Me.dtpEffectiveDt.Text.ToString = vbNullString Then
            Me.AddErrorMessage("Please choose a value for the Effective Date field.")
        End If

        Return True

    End Function

    ' Populates array list with RxTerm values.
    Private Sub LoadRxTerms()

        Dim sqlRdr As SqlClient.SqlDataReader
        Dim sqlstr As String

        ' RxNorm rows are read first, so they take the low indexes. Lists that practice rows skip
        ' still line up with them by index.
        If gRxNormDatabaseAvailable Then
            sqlstr = "select  rxcui,generic_rxcui,tty,full_name,rxn_dose_form, full_generic_name,brand_name, " & _
                     "display_name,route,new_dose_form, strength, display_name_synonym " & _
                     "from rxnorm..rxterms where is_retired = '' and suppress_for = '' "
            sqlRdr = ExecuteReader(gDBConnection1, CommandType.Text, sqlstr)
            While sqlRdr.Read()

                arRXCUI.Add(sqlRdr("rxcui"))
                arGENERIC_RXCUI.Add(sqlRdr("generic_rxcui"))
                arTTY.Add(sqlRdr("tty"))
                arFULL_NAME.Add(sqlRdr("full_name"))
                arRXN_DOSE_FORM.Add(sqlRdr("rxn_dose_form"))
                arFULL_GENERIC_NAME.Add(sqlRdr("full_generic_name"))
                arBRAND_NAME.Add(sqlRdr("brand_name"))
                arDISPLAY_NAME.Add(sqlRdr("display_name"))
                arROUTE.Add(sqlRdr("route"))
                arNEW_DOSE_FORM.Add(sqlRdr("new_dose_form"))
                arSTRENGTH.Add(sqlRdr("strength"))
                arDISPLAY_NAME_SYNONYM.Add(sqlRdr("display_name_synonym"))
                ' RxNorm terms carry no frequency, and the empty entry keeps the frequency list
                ' aligned with the others.
                arFREQUENCY.Add("")
            End While
            sqlRdr.Close()

        End If

        ' Practice rows are appended after the RxNorm rows, with columns other than medication
        ' passed through sNullToEmpty. Their tty is "*", which the selection handler uses to tell
        ' them apart from RxNorm rows.
        sqlstr = "select  medication, dose, form, route,  rxcui, generic_name, frequency " & _
                 "from medications"
        sqlRdr = ExecuteReader(gDBConnection1, CommandType.Text, sqlstr)
        While sqlRdr.Read()

            arDISPLAY_NAME.Add(sqlRdr("medication"))
            arSTRENGTH.Add(sNullToEmpty(sqlRdr("dose")))
            arNEW_DOSE_FORM.Add(sNullToEmpty(sqlRdr("form")))
            arROUTE.Add(sNullToEmpty(sqlRdr("route")))
            arRXCUI.Add(sNullToEmpty(sqlRdr("rxcui")))
            arFULL_GENERIC_NAME.Add(sNullToEmpty(sqlRdr("generic_name")))
            arFREQUENCY.Add(sNullToEmpty(sqlRdr("frequency")))
            arTTY.Add("*")
        End While
        sqlRdr.Close()

    End Sub

    'populate combo box
    Private Sub LoadMedications()
        Dim i As Integer = 0
        Dim arFinalList As New ArrayList

        ' Display names go in first and synonyms second, each trimmed and added once. The combo's
        ' sorting then sets the order shown.
        RemoveDuplicates(arDISPLAY_NAME, arFinalList)
        RemoveDuplicates(arDISPLAY_NAME_SYNONYM, arFinalList)

        While i < arFinalList.Count
            Me.cmbMedication.Items.Add(arFinalList(i))
            i = i + 1
        End While

        cmbMedication.Sorted = True
    End Sub


    Private Sub RemoveDuplicates(ByVal arl As ArrayList, ByRef noDupsArrList As ArrayList)

        For i As Integer = 0 To arl.Count - 1
            ' Each item is checked against the whole accumulated list, so a name found in both
            ' source lists appears only once. The result list is ByRef and never cleared, so
            ' successive calls add to the same list.
            If Not noDupsArrList.Contains(arl.Item(i).Trim) Then
                noDupsArrList.Add(arl(i).Trim)
            End If
        Next

    End Sub

    Private Sub cmbMedication_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMedication.TextChanged

        Dim i As Integer = 0
        Dim list As ComboBox = Me.cmbMedication
        ' Case insensitive match.
        i = list.FindString(cmbMedication.Text)


    End Sub

    Public Overrides Function SaveBegin() As Boolean

        txtMedication.Text = cmbMedication.Text
        ' The combo text, not a list entry, is what gets saved as the medication name.
        BindingContext(myDataset, ZTableName).Current()("medication") = txtMedication.Text

        ' Only Active clears closed_dt. Any other status leaves the bound value as it is here.
        If cmbStatus.Text = "Active" Then 'status = active & close dt = nothing
            BindingContext(myDataset, ZTableName).Current()("closed_dt") = System.DBNull.Value
        End If

        Return True
    End Function


    Private Sub cmbMedication_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMedication.SelectedIndexChanged
        ' Removes every grid row after row 0, the header, before the variants of the new name are
        ' listed.
        Me.fgMedOption.Rows.RemoveRange(1, Me.fgMedOption.Rows.Count - 1)
        Dim row As C1.Win.C1FlexGrid.Row
        Dim Mystr As String = cmbMedication.Text
        Dim j As Integer = 0
        ' IndexOf returns the first match, so a name present in both sources resolves to the
        ' RxNorm row, which comes first.
        Dim i As Integer = arDISPLAY_NAME.IndexOf(Mystr)
        If i < 0 AndAlso arDISPLAY_NAME_SYNONYM.IndexOf(Mystr) >= 0 Then
            ' A synonym maps to the display name of its own RxNorm row.
            Mystr = arDISPLAY_NAME(arDISPLAY_NAME_SYNONYM.IndexOf(Mystr))
            i = arDISPLAY_NAME.IndexOf(Mystr)
        End If

        If i < 0 Then Exit Sub ' text is not in the medication list

        ' A tty of "*" marks a practice row. Its stored details, including frequency, fill the
        ' fields directly and the grid stays empty.
        If arDISPLAY_NAME(i) = Mystr And arTTY(i) = "*" Then

            txtForm.Text = arNEW_DOSE_FORM(i.ToString)
            txtDose.Text = arSTRENGTH(i)
            txtRoute.Text = arROUTE(i)
            txtRxcui.Text = arRXCUI(i)
            txtGenericName.Text = arFULL_GENERIC_NAME(i)
            Me.txtFrequency.Text = arFREQUENCY(i)

        ElseIf arDISPLAY_NAME(i) = Mystr And arTTY(i) <> "*" Then
            ' Lists every RxNorm row sharing the display name. Hidden column 0 holds the list index, and
            ' the double-click handler reads details back through it.
            While (j < arFULL_NAME.Count)
                ' The scan stops at arFULL_NAME.Count, which practice rows never extend, so only
                ' RxNorm rows are listed. For example, if indexes 10, 11 and 40 share the chosen
                ' display name, three rows appear holding 10, 11 and 40 in column 0.
                If arDISPLAY_NAME(j) = Mystr Then
                    row = fgMedOption.Rows.Add()
                    row(0) = j ' index 
                    row(1) = arFULL_NAME(j)
                End If
                j = j + 1
            End While
        End If

        ' Two rows means the header plus exactly one variant, whose details are filled at once
        ' without a double-click. A practice match leaves only the header row and skips this step.
        If (fgMedOption.Rows.Count = 2) Then ' there's only one option
            txtForm.Text = arNEW_DOSE_FORM(fgMedOption(fgMedOption.Row, 0))
            txtDose.Text = arSTRENGTH(fgMedOption(fgMedOption.Row, 0))
            txtRoute.Text = arROUTE(fgMedOption(fgMedOption.Row, 0))
            txtRxcui.Text = arRXCUI(fgMedOption(fgMedOption.Row, 0))
            txtGenericName.Text = arFULL_GENERIC_NAME(fgMedOption(fgMedOption.Row, 0))
        End If

    End Sub

    Private Sub fgMedOption_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgMedOption.DoubleClick
        If fgMedOption.Row < fgMedOption.Rows.Fixed Then Exit Sub ' no option row selected
        ' Column 0 holds the list index written when the grid was filled. Frequency is not set,
        ' since RxNorm rows carry an empty one.
        Me.txtForm.Text = arNEW_DOSE_FORM(CInt(fgMedOption(fgMedOption.Row, 0)).ToString)
        Me.txtDose.Text = arSTRENGTH(CInt(fgMedOption(fgMedOption.Row, 0)).ToString)
        Me.txtRoute.Text = arROUTE(CInt(fgMedOption(fgMedOption.Row, 0)).ToString)
        Me.txtRxcui.Text = arRXCUI(CInt(fgMedOption(fgMedOption.Row, 0)).ToString)
        Me.txtGenericName.Text = arFULL_GENERIC_NAME(CInt(fgMedOption(fgMedOption.Row, 0)).ToString)
    End Sub

    Private Sub cmbStatus_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedValueChanged
        ' Ignored while loading. Active disables and unchecks the stop date, InActive enables it
        ' with today's date, and any other text changes nothing.
        If binitialize = False Then
            If cmbStatus.Text = "Active" Then
                'code for active
                dtpStopDate.Enabled = False
                dtpStopDate.Checked = False
            ElseIf (cmbStatus.Text) = "InActive" Then
                dtpStopDate.Enabled = True
                dtpStopDate.Checked = True
                dtpStopDate.Value = Today
            End If
        End If
    End Sub

End Class
