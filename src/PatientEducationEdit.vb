' Offers a patient a list of education items matched against their clinical record, and saves the
' one chosen. PopulateEducation gathers words from the latest visit's diagnoses, open medications
' and lab test names, one source per checked box. It turns them into OR'ed LIKE filters on
' education key_words and fills lbEducation alongside two parallel lists of ids and launch paths.
' On save, GetNewKey stamps the new row with the selected education id, and SaveComplete raises
' Populate, opens the item's launch path if it has one, and closes the form. bLoading keeps the
' checkbox handler from repopulating until LoadComplete has finished its first fill.
Imports melralin.solutions.globals

Public Class PatientEducationEdit
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

    ''' <summary>
    ''' Parallel to lbEducation.Items and LaunchPath by index; all three are cleared and refilled
    ''' together in PopulateEducation, so SelectedIndex addresses the same row in each.
    ''' </summary>
    Private EducationId As New System.Collections.ArrayList
    Private LaunchPath As New System.Collections.ArrayList
    ''' <summary>
    ''' Stays True until LoadComplete's first fill ends, so checking the boxes during setup does not
    ''' trigger extra repopulations through the handler.
    ''' </summary>
    Private bLoading As Boolean = True

    'Events
    Public Event Populate()


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The patient id is kept only as text in txtPatientId, which every query in PopulateEducation
    ''' reads.
    ''' </summary>
    Public Sub New(ByVal pnPatientId As Integer)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        txtPatientId.Text = pnPatientId.ToString
    End Sub

#End Region

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        ' All three sources start enabled, so the first list is filtered by diagnoses, medications
        ' and lab results together.
        cbDiagnosis.Checked = True
        cbLaboratory.Checked = True
        cbMedications.Checked = True

        PopulateEducation()

        bLoading = False

    End Function

    Public Overrides Function GetNewKey() As Boolean

        ' Fills both keys on the current row of the bound table: a fresh key from
        ' swglobals.GetKey, and the education id at the same index as the list selection.
        Me.BindingContext(Me.myDataset, Me.ZTableName).Current("patient_education_id") = swglobals.GetKey(Me.ZTableName, "patient_education_id")
        ' SelectedIndex must be 0 or more here; ValidateForm adds an error message when nothing is
        ' selected.
        Me.BindingContext(Me.myDataset, Me.ZTableName).Current("education_id") = EducationId(lbEducation.SelectedIndex)

        Return True

    End Function

    Public Overrides Function SaveComplete() As Boolean
        Dim sLaunchPath As String = ""

        ' Raised before the document launch and the close, so listeners refresh while this form is
        ' still open.
        RaiseEvent Populate()

        ' Uses the same index into LaunchPath that GetNewKey used for EducationId; an empty path,
        ' as from a null launch_path, skips ShowDocument.
        sLaunchPath = LaunchPath(lbEducation.SelectedIndex)

        If sLaunchPath <> "" Then
            ShowDocument(sLaunchPath)
        End If

        Me.Close()

    End Function

    Public Overrides Function ValidateForm() As Boolean

        If lbEducation.SelectedIndex < 0 Then
            AddErrorMessage("Please enter an education that will be given/was given to the patient.")
        End If

        Return True

    End Function

    ''' <summary>
    ''' Words are split on single spaces, so "Type 2 diabetes" contributes "Type", "2" and
    ''' "diabetes", while a double space yields an empty word. Each word passes through
    ''' FixQuotesForSql before it enters the LIKE text.
    ''' </summary>
    Private Sub PopulateEducation()

        Dim sWhere As String
        Dim sTemp As String
        Dim iTemp As Integer
        Dim aTemp() As String
        Dim mySplitChar() As Char = " ".ToCharArray
        Dim FilteredWords As New System.Collections.ArrayList
        Dim rdr As System.Data.SqlClient.SqlDataReader

        sWhere = ""
        lbEducation.Items.Clear()
        EducationId.Clear()
        LaunchPath.Clear()

        swGlobals.LogErrorToFile("Patient Education populate - before diagnosis")

        If cbDiagnosis.Checked = True Then
            ' The subquery picks the highest visit_id among this patient's visits that have
            ' diagnoses, so only that visit's codes and descriptions count.
            sTemp = "select b.code, b.description from phys_exam_diagnosis a, diagnostic_codes b where a.diagnostic_id = b.diagnostic_id and visit_id = "
            sTemp += "(select max(a.visit_id) from visits a, phys_exam_diagnosis b where a.patient_id = " & txtPatientId.Text & " and a.visit_id = b.visit_id ) "
            rdr = swdbhelper.dbHelper.ExecuteReader(swGlobals.gDBConnection1, CommandType.Text, sTemp)

            While rdr.Read()

                ' The diagnosis code itself is added as a word, ahead of the words of its
                ' description.
                FilteredWords.Add(swGlobals.FixQuotesForSql(swGlobals.sNullToEmpty(rdr("code"))))
                sTemp = swGlobals.sNullToEmpty(rdr("description")).Trim
                iTemp = 0
                aTemp = sTemp.Split(mySplitChar)


                While iTemp < aTemp.Length
                    FilteredWords.Add(swGlobals.FixQuotesForSql(aTemp(iTemp)))
                    iTemp += 1
                End While
            End While
            rdr.Close()
        End If

        swGlobals.LogErrorToFile("Patient Education populate - before medications")

        If cbMedications.Checked = True Then
            ' Only open medications, those with a null closed_dt, count, and the 'No Known
            ' Medications' row is excluded.
            sTemp = "select medication from patient_medications where patient_id = " & txtPatientId.Text & " and closed_dt is null and medication != 'No Known Medications'"
            rdr = swdbhelper.dbHelper.ExecuteReader(swGlobals.gDBConnection1, CommandType.Text, sTemp)

            While rdr.Read()

                sTemp = swGlobals.sNullToEmpty(rdr("medication")).Trim
                iTemp = 0
                aTemp = sTemp.Split(mySplitChar)

                While iTemp < aTemp.Length
                    FilteredWords.Add(swGlobals.FixQuotesForSql(aTemp(iTemp)))
                    iTemp += 1
                End While
            End While
            rdr.Close()
        End If

        swGlobals.LogErrorToFile("Patient Education populate - before laboratory")

        If cbLaboratory.Checked = True Then
            ' Every lab result row counts, with no date or status limit, so repeated tests add
            ' repeated words.
            sTemp = "select test_name from patient_lab_results where patient_id = " & txtPatientId.Text
            rdr = swdbhelper.dbHelper.ExecuteReader(swGlobals.gDBConnection1, CommandType.Text, sTemp)

            While rdr.Read()

                sTemp = swGlobals.sNullToEmpty(rdr("test_name")).Trim
                iTemp = 0
                aTemp = sTemp.Split(mySplitChar)

                While iTemp < aTemp.Length
                    FilteredWords.Add(swGlobals.FixQuotesForSql(aTemp(iTemp)))
                    iTemp += 1
                End While
            End While
            rdr.Close()

        End If

        swGlobals.LogErrorToFile("Patient Education populate - Filtered Words Count: " & FilteredWords.Count.ToString)

        iTemp = 0
        sTemp = "select education_id, description, launch_path from education  "

        ' For example, the words "I10" and "Hypertension" give key_words like '%I10%' or key_words
        ' like '%Hypertension%'.
        If FilteredWords.Count > 0 Then
            While iTemp < FilteredWords.Count
                swGlobals.LogErrorToFile("Patient Education populate - Filtered Words " & iTemp.ToString & ": " & FilteredWords(iTemp).ToString)
                If FilteredWords(iTemp).ToString = "" Then
                    ' Empty words are skipped, since '%%' would match every non-null key_words.
                ElseIf sWhere = "" Then
                    ' Each word becomes a LIKE '%word%' term, and the terms are joined with OR.
                    sWhere = " key_words like '%" & FilteredWords(iTemp).ToString & "%'"
                Else
                    sWhere = sWhere & " or key_words like '%" & FilteredWords(iTemp).ToString & "%'"
                End If
                iTemp += 1
            End While
        End If

        swGlobals.LogErrorToFile("Patient Education populate - before if where")
        swGlobals.LogErrorToFile("Patient Education populate - where: " & sWhere)

        ' With no usable words, the list shows every active education above id 1. The OR terms are
        ' parenthesised so they cannot bypass the status and id conditions.
        If sWhere <> "" Then
            sTemp = sTemp & " where education_id > 1 and status = 'Active' and (" & sWhere & ")"
        Else
            sTemp = sTemp & " where education_id > 1 and status = 'Active' "
        End If

        sTemp = sTemp & " order by description "
        rdr = swdbhelper.dbHelper.ExecuteReader(swGlobals.gDBConnection1, CommandType.Text, sTemp)

        ' Rows arrive ordered by description, and the three lists are appended in step so their
        ' indexes stay aligned.
        While rdr.Read

            EducationId.Add(swGlobals.intNullToEmpty(rdr("education_id")))
            lbEducation.Items.Add(swGlobals.sNullToEmpty(rdr("description")))
            LaunchPath.Add(swGlobals.sNullToEmpty(rdr("launch_path")))
        End While
        rdr.Close()

    End Sub

    ''' <summary>
    ''' Handles Diagnosis's CheckedChanged and the Click of the other two boxes. Each refill clears
    ''' the list, so any earlier selection is lost.
    ''' </summary>
    Private Sub cbDiagnosis_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDiagnosis.CheckedChanged, cbMedications.Click, cbLaboratory.Click

        If bLoading = False Then
            PopulateEducation()
        End If

    End Sub

    Private Sub cbMedications_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMedications.CheckedChanged
    End Sub

    Private Sub cbLaboratory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLaboratory.CheckedChanged
    End Sub

End Class
