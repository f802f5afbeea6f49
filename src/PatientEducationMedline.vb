' Lets a user pick a diagnosis, medication or lab result for the current patient, stores a patient
' education record describing that item, and then opens each active external education resource
' with the item's code in the URL. The constructor reads the active external education source and
' fills the case list. Choosing a case reloads its visits, and choosing a visit reloads the
' diagnosis grid. The three radio buttons switch which of the three grids is shown and filled.
' SaveBegin writes the chosen item into the description before the record is stored; SaveComplete
' builds and opens the URLs and closes the form. Entries in cmbCase and cmbVisits are matched by
' index to _CaseId and _VisitIdTable.
Imports melralin.solutions.swWindowControls
Imports melralin.solutions.globals
Imports melralin.solutions.swdbhelper

''' <summary>
''' Overrides the hooks of the standard save form: LoadComplete, GetNewKey, SaveBegin, SaveComplete
''' and ValidateForm.
''' </summary>
Public Class PatientEducationMedline
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave
    Public Event Populate() 'Fired after saving. It will allow the consumer of the control to fill in any non-bound textboxes

    ''' <summary>
    ''' Case ids in the same order as the cmbCase items, so an item's SelectedIndex is its position
    ''' here. The trailing blank item added by loadCaseCombo has no entry.
    ''' </summary>
    Private _CaseId As New ArrayList
    ''' <summary>
    ''' Visit dates in the same order as the cmbVisits items; LoadVisits clears and refills this
    ''' list together with the combo.
    ''' </summary>
    Private _VisitDateTable As New ArrayList
    ''' <summary>
    ''' Visit ids in cmbVisits order; PopulateAvailableCodes reads the id at the selected index.
    ''' </summary>
    Private _VisitIdTable As New ArrayList
    ''' <summary>
    ''' Filled by GetActiveEducationResource; it stays empty when no active external source row
    ''' exists.
    ''' </summary>
    Private _EducationResourceName As String
    ''' <summary>
    ''' Stays 0 when no active external source row exists. The constructor, GetNewKey and
    ''' LoadComplete treat 0 and 1 alike and fall back to id 1.
    ''' </summary>
    Private _EducationResourceId As Integer

    Public Sub New(ByVal pnPatientId As Integer)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        cmbEducation.LoadComboBox()
        ' Both values are passed ByRef, so the fields receive the last matching row's description
        ' and id.
        GetActiveEducationResource(_EducationResourceName, _EducationResourceId)
        ' Only ids above 1 use the stored name and change the title. An id of 0 or 1 gives item 1
        ' labelled "Medline Plus", and the designer title is kept.
        If _EducationResourceId > 1 Then
            Me.Text = "Add Patient Education " & _EducationResourceName
            cmbEducation.AddItem(_EducationResourceId, _EducationResourceName)
        Else
            cmbEducation.AddItem(1, "Medline Plus")
        End If
        ' The combo keeps its single added item but is disabled, so the user cannot change the
        ' education resource. ValidateForm still checks its text.
        cmbEducation.Enabled = False

        ' The box shows the passed id, but every query in this form filters on gnCurrentPatientId.
        txtPatientId.Text = pnPatientId.ToString
        ' Setting the case selection inside loadCaseCombo raises cmbCase_SelectedIndexChanged, so
        ' visits and diagnosis codes are loaded here as well.
        Call loadCaseCombo()
    End Sub

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        fgAvailableCodes.Styles.EmptyArea.BackColor = Color.White
        If _EducationResourceId > 1 Then
            ' Selects the same value the constructor added, so the disabled combo shows it.
            cmbEducation.SelectedValue = _EducationResourceId
        Else
            cmbEducation.SelectedValue = 1
        End If

        ' Checking the diagnosis radio raises rbCheckedChanged, which shows the diagnosis grid and
        ' fills it from the selected visit.
        rbDiagnosis.Checked = True
    End Function

    Public Overrides Function GetNewKey() As Boolean
        ' The new row's primary key is whatever GetKey returns for this table and column. The
        ' education_id follows the same above-1 rule as the constructor.
        MyBase.BindingContext(myDataset, ZTableName).Current("patient_education_id") = swglobals.GetKey(ZTableName, "patient_education_id")
        If _EducationResourceId > 1 Then
            MyBase.BindingContext(myDataset, ZTableName).Current("education_id") = _EducationResourceId
        Else
            MyBase.BindingContext(myDataset, ZTableName).Current("education_id") = 1
        End If
        Return True
    End Function

    ''' <summary>
    ''' Prefixes txtDescription with a label for the row chosen in the visible grid, keeping any
    ''' typed text after a comma. For example, an ICD row with code "A1", description "Cough" and
    ''' typed text "discussed" gives "ICD: A1 - Cough, discussed". When the grid has no data row
    ''' current, the description is left as typed.
    ''' </summary>
    Public Overrides Function SaveBegin() As Boolean
        'Here we set the description of the patient education according to what it is available
        Dim EducationType As String
        If rbDiagnosis.Checked Then
            ' Row 0 is the grid's header, so Row > 0 means a data row is current. The values
            ' themselves are read from RowSel.
            If fgAvailableCodes.Row > 0 Then
                If txtDescription.Text = "" Then
                    txtDescription.Text = "ICD: " + fgAvailableCodes(fgAvailableCodes.RowSel, 0) + " - " + fgAvailableCodes(fgAvailableCodes.RowSel, 1)
                Else
                    txtDescription.Text = "ICD: " + fgAvailableCodes(fgAvailableCodes.RowSel, 0) + " - " + fgAvailableCodes(fgAvailableCodes.RowSel, 1) + ", " + txtDescription.Text
                End If
            End If
        ElseIf rbMedications.Checked Then
            If fgActiveMedications.Row > 0 Then
                ' PopulateMedications puts the NDC code in column 1 and the RXCUI in column 0. The
                ' NDC is used when it is non-empty.
                If fgActiveMedications(fgActiveMedications.RowSel, 1) <> "" Then
                    EducationType = "NDC: " + fgActiveMedications(fgActiveMedications.RowSel, 1)
                Else
                    EducationType = "RXCUI: " + fgActiveMedications(fgActiveMedications.RowSel, 0)
                End If

                If txtDescription.Text = "" Then
                    ' Column 2 holds the medication name, possibly followed by a line break and
                    ' dosage, so the description can span two lines.
                    txtDescription.Text = EducationType + " - " + fgActiveMedications(fgActiveMedications.RowSel, 2)
                Else
                    txtDescription.Text = EducationType + " - " + fgActiveMedications(fgActiveMedications.RowSel, 2) + ", " + txtDescription.Text
                End If
            End If
        ElseIf rbLabResults.Checked Then
            If fgLabResults.Row > 0 Then
                If txtDescription.Text = "" Then
                    txtDescription.Text = "LOINC: " + fgLabResults(fgLabResults.RowSel, 0) + " - " + fgLabResults(fgLabResults.RowSel, 1)
                Else
                    txtDescription.Text = "LOINC: " + fgLabResults(fgLabResults.RowSel, 0) + " - " + fgLabResults(fgLabResults.RowSel, 1) + ", " + txtDescription.Text
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads every active external education source and opens one document per source that has a
    ''' launch path. It then closes the form. The code is taken from the same selected grid row that
    ''' SaveBegin used.
    ''' </summary>
    Public Overrides Function SaveComplete() As Boolean
        Dim EducationName As String
        Dim Parameters As String
        Dim Key As String
        Dim MsgBannerValue As String
        Dim strQuery As String
        Dim oReader As SqlClient.SqlDataReader
        Dim LaunchPathKey As ArrayList
        Dim AppendToUrl As ArrayList
        LaunchPathKey = New ArrayList
        AppendToUrl = New ArrayList

        ' Raised before any URL is built, so handlers can fill non-bound fields first.
        RaiseEvent Populate() 'Lets consumer of this control, populate any fields not populated by foreground textboxes
        LaunchPathKey.Clear()
        AppendToUrl.Clear()

        ' launch_path and append_to_url are added in step, so index i in both lists belongs to the
        ' same source row.
        strQuery = "select launch_path, append_to_url from education where status='Active' and external_source='Y' "
        oReader = swdbhelper.dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, strQuery)
        While oReader.Read
            LaunchPathKey.Add(sNullToEmpty(oReader.Item("launch_path")))
            AppendToUrl.Add(sNullToEmpty(oReader.Item("append_to_url")))
        End While
        oReader.Close()

        For intCtr As Integer = 0 To LaunchPathKey.Count - 1
            Dim CodingSytem As String
            EducationName = LaunchPathKey(intCtr)
            Parameters = AppendToUrl(intCtr)
            ' A source with an empty launch path opens nothing. Its loop variables are still reset
            ' below.
            If Not EducationName = "" Then
                If rbDiagnosis.Checked Then
                    If fgAvailableCodes.Row > 0 Then
                        ' The query string names a code system identifier fixed for this branch,
                        ' then the code from column 0. For example, launch path "P" and code "A1"
                        ' give
                        ' "P?mainSearchCriteria.v.cs=2.16.840.1.113883.6.103&mainSearchCriteria.v.c=A1".
                        EducationName = EducationName & "?mainSearchCriteria.v.cs=2.16.840.1.113883.6.103" & "&" & "mainSearchCriteria.v.c="
                        Key = fgAvailableCodes(fgAvailableCodes.RowSel, 0)
                        EducationName = EducationName & Key
                    End If
                ElseIf rbMedications.Checked Then
                    If fgActiveMedications.Row > 0 Then
                        EducationName = EducationName & "?mainSearchCriteria.v.cs=2.16.840.1.113883.6.69" & "&" & "mainSearchCriteria.v.c="
                        ' Uses the same choice as SaveBegin: the NDC from column 1 when present,
                        ' otherwise the RXCUI from column 0.
                        If fgActiveMedications(fgActiveMedications.RowSel, 1) <> "" Then
                            MsgBannerValue = fgActiveMedications(fgActiveMedications.RowSel, 1)
                        Else
                            MsgBannerValue = fgActiveMedications(fgActiveMedications.RowSel, 0)
                        End If
                        EducationName = EducationName & MsgBannerValue
                    End If
                ElseIf rbLabResults.Checked Then
                    If fgLabResults.Row > 0 Then
                        EducationName = EducationName & "?mainSearchCriteria.v.cs=2.16.840.1.113883.6.1" & "&" & "mainSearchCriteria.v.c="
                        Key = fgLabResults(fgLabResults.RowSel, 0)
                        EducationName = EducationName & Key
                    End If
                End If
                ' append_to_url is concatenated verbatim after the code. Any extra parameters must
                ' therefore carry their own separator.
                If Not Parameters = "" Then
                    EducationName = EducationName & Parameters
                End If
                ' If no data row is current, the URL is just the launch path plus append_to_url.
                ShowDocument(EducationName)
            End If
            EducationName = ""
            Parameters = ""
        Next

        ' Runs even when no source row was found, so saving always ends by closing this form.
        Me.Close()
    End Function

    ''' <summary>
    ''' An empty education combo only adds a message to the base form's list. The return value
    ''' depends only on the checked radio's grid having a data row current. It is False when no
    ''' radio is checked.
    ''' </summary>
    Public Overrides Function ValidateForm() As Boolean
        If cmbEducation.Text = "" Then
            Me.AddErrorMessage("Please enter an education that will be given/was given to the patient.")
        End If
        If rbDiagnosis.Checked Then
            If fgAvailableCodes.Row <= 0 Then
                Return False
            End If
        ElseIf rbMedications.Checked Then
            If fgActiveMedications.Row <= 0 Then
                Return False
            End If
        ElseIf rbLabResults.Checked Then
            If fgLabResults.Row <= 0 Then
                Return False
            End If
        Else
            Return False
        End If
        Return True
    End Function

#Region " Load Cases and Visits "
    ''' <summary>
    ''' Rebuilds the case list for the current patient and selects the current case. Each label is
    ''' built from either the case description or the external and internal type names, followed by
    ''' the first visit date.
    ''' </summary>
    Private Sub loadCaseCombo()
        Dim strDesc As String
        Dim strQuery As String
        Dim oReader As SqlClient.SqlDataReader
        Dim nCtr As Integer = 0
        Dim nFound As Integer

        cmbCase.Items.Clear()
        _CaseId.Clear()

        If cbIncludeInactive.Checked Then
            ' The *= joins are outer joins, so cases without a type or without visits still
            ' appear, with a null visit_date. The other query adds only the status filter, where a
            ' null status counts as active. Ordering by case_id descending puts the newest ids
            ' first.
            strQuery = "select a.case_id, b.description case_desc, c.description ext_desc, a.ext_case_type_id, provider_id, a.case_description, min(d.visit_date) visit_date " & _
                " from cases a, case_type b, external_case_type c, visits d " & _
                " where a.patient_id = " & gnCurrentPatientId.ToString & " and a.case_type_id *= b.case_type_id and a.ext_case_type_id *= c.ext_case_type_id and a.case_id *= d.case_id" & _
                " group by a.case_id, b.description, c.description, a.ext_case_type_id, provider_id, a.case_description order by 1 desc"
        Else
            strQuery = "select a.case_id, b.description case_desc, c.description ext_desc, a.ext_case_type_id, provider_id, a.case_description, min(d.visit_date) visit_date " & _
                " from cases a, case_type b, external_case_type c, visits d " & _
                " where a.patient_id = " & gnCurrentPatientId.ToString & " and a.case_type_id *= b.case_type_id and a.ext_case_type_id *= c.ext_case_type_id and a.case_id *= d.case_id and (a.status is null or a.status != 'InActive') " & _
                " group by a.case_id, b.description, c.description, a.ext_case_type_id, provider_id, a.case_description order by 1 desc"

        End If
        oReader = swdbhelper.dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, strQuery)
        While oReader.Read
            _CaseId.Add(oReader.Item("case_id"))
            strDesc = sNullToEmpty(oReader.Item("case_desc"))

            Dim strExternal As String = sNullToEmpty(oReader.Item("ext_desc"))
            ' Column 3 is ext_case_type_id. When it is set, the mapped external description from
            ' the lookup below replaces the joined one, if the lookup returns a row.
            If Not oReader.IsDBNull(3) Then
                strQuery = "select description from external_case_type_map a, external_case_type b where a.external_case_type_id = " & oReader("ext_case_type_id").ToString & " and a.case_type_id = b.ext_case_type_id"
                Dim oReader2 As SqlClient.SqlDataReader
                ' This uses the second connection because the outer reader is still open on the
                ' first.
                oReader2 = swdbhelper.dbHelper.ExecuteReader(swglobals.gDBConnection2, CommandType.Text, strQuery)
                If oReader2.Read Then
                    strExternal = oReader2(0).ToString
                End If
                oReader2.Close()
            End If

            Dim strCase As String
            ' Outside gRunningQuixote the label is the case description, or else the case type.
            ' Inside it, the label is the external description plus " - " and the type, unless the
            ' type is blank or "Unknown Type". For example, "Ext" and "Injury" give "Ext -
            ' Injury".
            If Not gRunningQuixote Then
                If Not sNullToEmpty(oReader.Item("case_description")) = "" Then
                    strCase = sNullToEmpty(oReader.Item("case_description"))
                Else
                    strCase = strDesc
                End If
            Else
                strCase = strExternal
                If Not strDesc = "" And Not strDesc.Trim = "Unknown Type" Then
                    strCase = strCase & " - " & strDesc
                End If
            End If

            ' Cases with no visits have a null minimum visit date and get no "First Visit" suffix.
            If Not dtNullToEmpty(oReader.Item("visit_date")) = Nothing Then
                strCase = strCase & ",  First Visit: " & CStr(oReader("visit_date"))
            End If

            cmbCase.Items.Add(strCase)

            ' nCtr counts items added so far, so it equals this case's combo index.
            If gnCurrentCaseId = oReader.GetInt32(0) Then
                nFound = nCtr
            End If

            nCtr += 1
        End While

        oReader.Close()
        ' The blank item lets the user clear the case filter; LoadVisits then lists all of the
        ' patient's visits.
        cmbCase.Items.Add("")

        ' nFound stays 0 when the current case is not listed, which selects the newest case, or
        ' the blank item if the patient has no cases. Items.Clear reset the selection, so this
        ' assignment raises SelectedIndexChanged.
        cmbCase.SelectedIndex = nFound
    End Sub

    Private Sub cmbCase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCase.SelectedIndexChanged
        LoadVisits()
        PopulateAvailableCodes()
    End Sub

    Private Sub cbIncludeInactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIncludeInactive.CheckedChanged
        ' Rebuilding also reselects a case, which reloads visits and codes through the case
        ' handler.
        loadCaseCombo()
    End Sub

    Private Sub cmbVisits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVisits.SelectedIndexChanged
        PopulateAvailableCodes()
    End Sub

    ''' <summary>
    ''' Lists the patient's visits, newest first, limited to the selected case unless the blank case
    ''' item is chosen.
    ''' </summary>
    Private Sub LoadVisits()
        Dim oReader As SqlClient.SqlDataReader
        Dim lvItem As ListViewItem
        Dim nCtr As Integer = 0
        cmbVisits.Items.Clear()
        _VisitDateTable.Clear()
        _VisitIdTable.Clear()

        Dim strQuery As String = "select visit_date, visit_id, description from visits a, visit_type b where patient_id = " & gnCurrentPatientId.ToString & _
                                  " and a.visit_type_id = b.visit_type_id "
        If Not cmbCase.Text = "" Then
            ' This relies on the non-blank cmbCase items lining up with _CaseId by index.
            strQuery &= " and case_id = " & _CaseId(cmbCase.SelectedIndex).ToString
        End If
        strQuery &= " order by visit_date desc, visit_id desc"
        oReader = swdbhelper.dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, strQuery)
        While oReader.Read
            _VisitDateTable.Add(oReader("visit_date"))
            _VisitIdTable.Add(oReader("visit_id"))
            cmbVisits.Items.Add(CStr(oReader.Item("visit_date")) & " - " & sNullToEmpty(oReader("description")))
            nCtr += 1
        End While
        oReader.Close()

        ' Selecting the first visit raises cmbVisits_SelectedIndexChanged, which refills the
        ' diagnosis grid. With no visits, nothing is selected.
        If nCtr > 0 Then
            cmbVisits.SelectedIndex = 0
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Shows the code and description of every diagnosis linked to the selected visit through
    ''' phys_exam_diagnosis, ordered by code.
    ''' </summary>
    Private Sub PopulateAvailableCodes()
        Dim strQuery As String
        Dim oReader As SqlClient.SqlDataReader

        'Populate the Diagnosis
        If cmbVisits.Text = "" Then
            Exit Sub
        End If
        ' The early return above happens before this clear, so with no visit selected the grid
        ' keeps its previous rows. Starting at 1 keeps header row 0.
        fgAvailableCodes.Rows.RemoveRange(1, (fgAvailableCodes.Rows.Count - 1))

        strQuery = "select code, description "
        strQuery &= " from diagnostic_codes a "
        strQuery &= " where " & " diagnostic_id in (select diagnostic_id from phys_exam_diagnosis where visit_id = " & _
                    _VisitIdTable(cmbVisits.SelectedIndex).ToString & ") "
        strQuery &= " order by 1"
        oReader = swdbhelper.dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, strQuery)	  'Diagnosis						
        While oReader.Read
            Dim oRow As C1.Win.C1FlexGrid.Row
            oRow = fgAvailableCodes.Rows.Add()
            oRow(0) = swglobals.sNullToEmpty(oReader.Item("code"))
            oRow(1) = swglobals.sNullToEmpty(oReader.Item("description"))
        End While
        oReader.Close()
    End Sub

    ''' <summary>
    ''' Runs for each radio whose state changes, so switching runs it once for the unchecked radio
    ''' and once for the checked one. Each run hides all three grids and shows only the checked one.
    ''' The case, visit and inactive controls only filter diagnoses, so they are disabled for the
    ''' other two.
    ''' </summary>
    Private Sub rbCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLabResults.CheckedChanged, _
           rbMedications.CheckedChanged, rbDiagnosis.CheckedChanged
        fgActiveMedications.Visible = False
        fgAvailableCodes.Visible = False
        fgLabResults.Visible = False
        If rbDiagnosis.Checked Then
            cmbCase.Enabled = True
            cmbVisits.Enabled = True
            cbIncludeInactive.Enabled = True
            fgAvailableCodes.Visible = True
            lblInstructions.Text = "Select a diagnosis to find information on:"
            Call PopulateAvailableCodes()
        ElseIf rbMedications.Checked Then
            cmbCase.Enabled = False
            cmbVisits.Enabled = False
            cbIncludeInactive.Enabled = False
            fgActiveMedications.Visible = True
            lblInstructions.Text = "Select a medication to find information on:"
            Call PopulateMedications()
        ElseIf rbLabResults.Checked Then
            cmbCase.Enabled = False
            cmbVisits.Enabled = False
            cbIncludeInactive.Enabled = False

            fgLabResults.Visible = True
            lblInstructions.Text = "Select a test result to find information on:"
            Call PopulateLabResults()
        End If
    End Sub

    ''' <summary>
    ''' Fills the medication grid from all of the patient's medication rows except the "No Known
    ''' Medications" entry. Rows are ordered by status and then newest effective date.
    ''' </summary>
    Private Sub PopulateMedications()
        fgActiveMedications.Rows.RemoveRange(1, (fgActiveMedications.Rows.Count - 1))

        Dim strQuery As String = "SELECT rxcui, medications_id, medication , dose , form , route ,frequency, effective_dt, closed_dt, pM.status, last_med_update, quantity, quantity_unit, strength_value, strength_unit, pM.rcopia_id, pm.ndc_code " & _
                                  "from patient_medications pM, patient p  " & _
                                  "where pM.patient_id = " & gnCurrentPatientId.ToString & " AND p.patient_id = pM.patient_id and medication!='No Known Medications'"

        strQuery &= " order by pM.status ASC, effective_dt DESC "
        Dim oReader As SqlClient.SqlDataReader
        oReader = swdbhelper.dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, strQuery)
        While oReader.Read 'Medications
            Dim sFullName As String = ""
            Dim sDosage As String = ""
            Dim oRow As C1.Win.C1FlexGrid.Row
            oRow = fgActiveMedications.Rows.Add()
            oRow(0) = oReader.Item("rxcui")
            oRow(1) = swglobals.sNullToEmpty(oReader.Item("ndc_code"))
            sFullName = swglobals.sNullToEmpty(oReader.Item("medication"))
            ' The dosage goes on a second line. For example, "Drug" with strength 10 mg and
            ' quantity 30 tab gives "Drug", a line break, then "10 mg, 30 tab". A comma appears
            ' only when both parts exist.
            If Not swglobals.sNullToEmpty(oReader.Item("strength_value")) = "" Or Not swglobals.sNullToEmpty(oReader.Item("quantity")) = "" Then
                sFullName &= vbCrLf
                If Not swglobals.sNullToEmpty(oReader.Item("strength_value")) = "" Then
                    sDosage = swglobals.sNullToEmpty(oReader.Item("strength_value")) & " " & swglobals.sNullToEmpty(oReader.Item("strength_unit"))
                End If
                If Not swglobals.sNullToEmpty(oReader.Item("quantity")) = "" Then
                    If Not sDosage = "" Then
                        sDosage &= ", "
                    End If
                    sDosage &= swglobals.sNullToEmpty(oReader.Item("quantity")) & " " & swglobals.sNullToEmpty(oReader.Item("quantity_unit"))
                End If
                sFullName &= sDosage
            End If
            oRow(2) = sFullName
            ' A null date comes back equal to Nothing and is shown blank; otherwise only the date
            ' part is shown.
            If swglobals.dtNullToEmpty(oReader.Item("effective_dt")) = Nothing Then
                oRow(3) = ""
            Else
                oRow(3) = swglobals.dtNullToEmpty(oReader.Item("effective_dt")).ToShortDateString
            End If
            If swglobals.dtNullToEmpty(oReader.Item("closed_dt")) = Nothing Then
                oRow(4) = ""
            Else
                oRow(4) = swglobals.dtNullToEmpty(oReader.Item("closed_dt")).ToShortDateString
            End If
            ' AutoSizeRow and word wrap let the two-line name and dosage cell show in full.
            fgActiveMedications.AutoSizeRow(oRow.Index)
        End While
        oReader.Close()
        fgActiveMedications.Styles.Normal.WordWrap = True
    End Sub

    ''' <summary>
    ''' Fills one grid from two sources. First come numeric results with no message_created_dt,
    ''' newest test date first. Then every observation row joined to the patient's lab results is
    ''' added. Both use the columns code, date, name, value and unit.
    ''' </summary>
    Private Sub PopulateLabResults()
        fgLabResults.Rows.RemoveRange(1, (fgLabResults.Rows.Count - 1))

        Dim strQuery As String
        Dim oReader As System.Data.SqlClient.SqlDataReader

        strQuery = "select loinc_code, test_date, test_name, test_unit_measure, test_result_value "
        strQuery &= " from patient_lab_results "
        strQuery &= " where message_created_dt is null and numeric_result='Y' and patient_id=" & gnCurrentPatientId.ToString
        strQuery &= " order by 2 Desc"
        oReader = swdbhelper.dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, strQuery)
        While oReader.Read 'Test Results
            Dim oRow As C1.Win.C1FlexGrid.Row
            oRow = fgLabResults.Rows.Add()
            oRow(0) = swglobals.sNullToEmpty(oReader.Item("loinc_code"))
            If swglobals.dtNullToEmpty(oReader.Item("test_date")) = Nothing Then
                oRow(1) = ""
            Else
                oRow(1) = swglobals.dtNullToEmpty(oReader.Item("test_date")).ToShortDateString
            End If
            oRow(2) = swglobals.sNullToEmpty(oReader.Item("test_name"))
            oRow(3) = swglobals.sNullToEmpty(oReader.Item("test_result_value"))
            oRow(4) = swglobals.sNullToEmpty(oReader.Item("test_unit_measure"))
        End While
        oReader.Close()

        strQuery = "SELECT b.obs_identifier, b.obs_text, b.unit_identifier, b.obs_result, " & _
                   " b.abnormal_flags, b.obs_dt, b.reference_range" & _
                   " FROM patient_lab_results a, patient_lab_results_observ b" & _
                   " WHERE a.lab_result_id = b.lab_result_id and a.patient_id =  " & gnCurrentPatientId.ToString & " "
        oReader = swdbhelper.dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, strQuery)
        ' Finally closes the reader even when CDate throws; the exception still propagates.
        Try
            While oReader.Read
                Dim oRow As C1.Win.C1FlexGrid.Row
                oRow = fgLabResults.Rows.Add()
                oRow(0) = swglobals.sNullToEmpty(oReader.Item("obs_identifier"))
                ' obs_dt is read as text. Values shorter than ten characters are shown blank.
                ' Otherwise the first ten characters must form a date, or CDate throws.
                Dim strObsDt As String = swglobals.sNullToEmpty(oReader.Item("obs_dt"))
                If strObsDt.Length < 10 Then
                    oRow(1) = ""
                Else
                    oRow(1) = CDate(strObsDt.Substring(0, 10)).ToShortDateString
                End If
                oRow(2) = swglobals.sNullToEmpty(oReader.Item("obs_text"))
                oRow(3) = swglobals.sNullToEmpty(oReader.Item("obs_result"))
                oRow(4) = swglobals.sNullToEmpty(oReader.Item("unit_identifier"))
            End While
        Finally
            oReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns, through the ByRef arguments, the description and id of an active external education
    ''' row.
    ''' </summary>
    Private Sub GetActiveEducationResource(ByRef EducationName As String, ByRef EducationId As Integer)
        Dim strResult As String = ""
        Dim strQuery As String
        Dim oReader As SqlClient.SqlDataReader

        strQuery = "select description, education_id "
        strQuery &= " from education "
        strQuery &= " where  status='Active' and external_source='Y'  "
        oReader = swdbhelper.dbHelper.ExecuteReader(swglobals.gDBConnection1, CommandType.Text, strQuery)
        ' Each row overwrites the previous values, so the last row read wins. With no rows, the
        ' caller's values are left unchanged.
        While oReader.Read
            EducationName = swglobals.sNullToEmpty(oReader(0))
            EducationId = swglobals.intNullToEmpty(oReader(1))
        End While
        oReader.Close()
    End Sub
End Class
