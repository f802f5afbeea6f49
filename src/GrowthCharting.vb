' Lists a patient's cases in a combo box, loads the vital-sign visits for the chosen case into a
' checked list, and passes the checked rows to a growth-chart component that draws a BMI or height
' graph. LoadComplete fills the case combo, and selecting an entry there triggers the visit load.
' Lists of case ids and visit dates are kept in the same order as the combo entries and list rows,
' so later code looks them up by position. The gPMPVersion flag selects English units when set and
' metric otherwise, both for the height values and for the chart.
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper
Imports Melralin.Solutions.CWGlobals.CWGlobals
Public Class GrowthCharting
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    Private CategoryId As New ArrayList
    Private PlanAudit As New ArrayList
    Private DiagCount As String = "1|2|3|4|5|6|7|8|9|10|"
    ''' <summary>
    ''' Case ids in the same order as the cmbCase entries. The blank entry added last has no id
    ''' here, so lookups by SelectedIndex happen only when the combo text is not empty.
    ''' </summary>
    Private _CaseId As New ArrayList
    Private _CaseProviderId As New ArrayList
    ''' <summary>
    ''' Visit dates in the same order as the lvVisits rows. pbDisplay_Click reads them by row index.
    ''' </summary>
    Private _VisitDateTable As New ArrayList
    Private _VisitIdTable As New ArrayList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the case combo first, then makes BMI the default graph type.
    ''' </summary>
    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        loadCaseCombo()
        rbBMI.Checked = True
    End Function


    ''' <summary>
    ''' Rebuilds the combo from scratch and clears the parallel id lists in the same step, so combo
    ''' positions and list positions stay matched. Cases come back with the highest case id first.
    ''' </summary>
    Private Sub loadCaseCombo()
        Dim sDesc As String
        Dim rdr As SqlClient.SqlDataReader
        Dim rdr2 As SqlClient.SqlDataReader
        Dim sExtDesc As String
        Dim sDisplayDesc As String
        Dim nIndex As Integer = 0
        Dim nHitIndex As Integer

        cmbCase.Items.Clear()
        _CaseId.Clear()
        _CaseProviderId.Clear()
        Dim SQLStr As String
        If cbIncludeInactive.Checked Then
            ' The *= operators are outer joins, so cases with no type, no external type or no
            ' visits still appear, with nulls in those columns. min(visit_date) gives the first
            ' visit.
            SQLStr = "select a.case_id, b.description case_desc, c.description ext_desc, a.ext_case_type_id, provider_id, a.case_description, min(d.visit_date) visit_date " & _
                       " from cases a, case_type b, external_case_type c, visits d " & _
                       " where a.patient_id = " & gnCurrentPatientId.ToString & " and a.case_type_id *= b.case_type_id and a.ext_case_type_id *= c.ext_case_type_id and a.case_id *= d.case_id group by a.case_id, b.description, c.description, a.ext_case_type_id, provider_id, a.case_description order by 1 desc"
        Else
            ' Same query as above, plus a status filter. A null status counts as active.
            SQLStr = "select a.case_id, b.description case_desc, c.description ext_desc, a.ext_case_type_id, provider_id, a.case_description, min(d.visit_date) visit_date " & _
                       " from cases a, case_type b, external_case_type c, visits d " & _
                       " where a.patient_id = " & gnCurrentPatientId.ToString & " and a.case_type_id *= b.case_type_id and a.ext_case_type_id *= c.ext_case_type_id and a.case_id *= d.case_id and (a.status is null or a.status != 'InActive') " & _
                       " group by a.case_id, b.description, c.description, a.ext_case_type_id, provider_id, a.case_description order by 1 desc"
        End If

        rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, SQLStr)

        Do While rdr.Read

            _CaseId.Add(rdr("case_id"))
            _CaseProviderId.Add(intNullToEmpty(rdr("provider_id")))
            sDesc = sNullToEmpty(rdr("case_desc"))
            sExtDesc = sNullToEmpty(rdr("ext_desc"))
            ' Column 3 is ext_case_type_id. When it is set, a description from the mapping table
            ' replaces ext_desc. The lookup runs on the second connection because the outer reader
            ' is still open on gDBConnection1.
            If Not rdr.IsDBNull(3) Then
                SQLStr = "select description from external_case_type_map a, external_case_type b where a.external_case_type_id = " & rdr("ext_case_type_id").ToString & " and a.case_type_id = b.ext_case_type_id"
                rdr2 = dbHelper.ExecuteReader(gDBConnection2, CommandType.Text, SQLStr)
                If rdr2.Read Then
                    sExtDesc = rdr2(0).ToString
                End If
                rdr2.Close()
            End If
            ' When gRunningQuixote is set, the text is the external description, with the case
            ' type added unless that type is empty or "Unknown Type". Otherwise the case's own
            ' description is used, falling back to the case type.
            If gRunningQuixote Then

                sDisplayDesc = sExtDesc
                If sDesc <> "" And sDesc.Trim <> "Unknown Type" Then
                    sDisplayDesc = sDisplayDesc & " - " & sDesc
                End If
            Else
                If sNullToEmpty(rdr("case_description")) <> "" Then
                    sDisplayDesc = sNullToEmpty(rdr("case_description"))
                Else
                    sDisplayDesc = sDesc
                End If
            End If
            ' The first visit date is appended only for cases that have visits.
            If dtNullToEmpty(rdr("visit_date")) <> Nothing Then
                sDisplayDesc = sDisplayDesc & ",  First Visit: " & CStr(rdr("visit_date"))
            End If

            cmbCase.Items.Add(sDisplayDesc)

            ' Remembers which combo position holds the current case. nHitIndex starts at 0, so
            ' when the current case is not found the first listed case is chosen. When there are
            ' no cases, position 0 is the blank entry.
            If gnCurrentCaseId = rdr.GetInt32(0) Then
                nHitIndex = nIndex
            End If
            nIndex = nIndex + 1
        Loop
        rdr.Close()
        ' The blank entry stands for all cases: LoadVisits then applies no case filter.
        cmbCase.Items.Add("")
        ' Changing the selection raises SelectedIndexChanged, which runs LoadVisits.
        cmbCase.SelectedIndex = nHitIndex
    End Sub

    Private Sub cbIncludeInactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIncludeInactive.CheckedChanged
        loadCaseCombo()
    End Sub

    Private Sub cmbCase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCase.SelectedIndexChanged
        LoadVisits()
    End Sub
    ''' <summary>
    ''' Inner joins keep only visits that have a vital-signs record, ordered by date and then visit
    ''' id. Each row becomes a checked item whose subitems are date, description, height, BMI and
    ''' weight. A missing value is shown as 0.
    ''' </summary>
    Private Sub LoadVisits()
        Dim dWeight As Double
        Dim vItem As ListViewItem
        Dim dHeight As Double
        Dim rdr As SqlClient.SqlDataReader
        Dim SQLStmt As String
        Dim nIndex As Integer = 0
        Dim dBmi As Double
        Dim dTotalHeight As Double

        lvVisits.Items.Clear()
        _VisitDateTable.Clear()
        _VisitIdTable.Clear()
        SQLStmt = "select visit_date, a.visit_id, description, vital_weight, vital_height_feet, vital_height_inches, vital_bmi_score from visits a, visit_type b, phy_exam_vital_men_post c where patient_id = " & gnCurrentPatientId.ToString & " and a.visit_type_id = b.visit_type_id and a.visit_id = c.visit_id "
        If cmbCase.Text <> "" Then
            ' SelectedIndex matches a _CaseId position because loadCaseCombo fills both in the
            ' same loop.
            SQLStmt = SQLStmt & " and case_id = " & _CaseId(cmbCase.SelectedIndex).ToString
        End If
        SQLStmt = SQLStmt & " order by visit_date, a.visit_id"

        rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, SQLStmt)
        Do While rdr.Read
            ' These values are reset for every row so that a missing value never carries over from
            ' the previous visit.
            dTotalHeight = 0.0
            dWeight = 0.0
            dBmi = 0.0
            If sNullToEmpty(rdr("vital_height_feet")) <> "" Then
                If sNullToEmpty(rdr("vital_height_inches")) <> "" Then
                    ' Height is kept in inches. For example, 4 ft 3 in gives 4 * 12 + 3 = 51. With
                    ' no inches, English units convert the feet value alone to inches, and metric
                    ' units hold the height in centimetres there, used as it stands.
                    dTotalHeight = (CDbl(rdr("vital_height_feet")) * 12) + CDbl(rdr("vital_height_inches"))
                ElseIf gPMPVersion Then
                    dTotalHeight = CDbl(rdr("vital_height_feet")) * 12
                Else
                    dTotalHeight = CDbl(rdr("vital_height_feet"))
                End If
            End If
            ' Column 3 is vital_weight.
            If Not rdr.IsDBNull(3) Then
                dWeight = CDbl(rdr("vital_weight"))
            End If
            If sNullToEmpty(rdr("vital_bmi_score")) <> "" Then
                dBmi = CDbl(rdr("vital_bmi_score"))
            End If
            ' Recorded in the same order the rows are added, which pbDisplay_Click depends on.
            _VisitDateTable.Add(rdr("visit_date"))
            _VisitIdTable.Add(rdr("visit_id"))
            vItem = New ListViewItem("")
            vItem.SubItems.Add(dtNullToEmpty(rdr("visit_date")).ToShortDateString)
            vItem.SubItems.Add(sNullToEmpty(rdr("description")))
            vItem.SubItems.Add(dTotalHeight.ToString)
            vItem.SubItems.Add(dBmi.ToString)
            vItem.SubItems.Add(dWeight.ToString)
            ' Every row starts checked, so the whole history is charted unless the user unchecks
            ' rows.
            vItem.Checked = True

            lvVisits.AddRow(vItem)

        Loop
        rdr.Close()
    End Sub

    ''' <summary>
    ''' Reads the patient's name, sex and birth date, plus the office name of the selected case when
    ''' one is chosen. It then configures the chart, feeds it the checked rows, validates, and shows
    ''' the resulting image.
    ''' </summary>
    Private Sub pbDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDisplay.Click
        Dim dbirthdate As Date
        Dim sPatientName As String
        Dim rdr As SqlClient.SqlDataReader
        Dim SQLStmt As String
        Dim sOfficeTitle As String
        Dim sSex As String

        Dim gc As New GrowthCharts.GrowthCharts
        Dim Graphimage As Bitmap

        'get patient specific data
        SQLStmt = "select first_name, last_name, sex, date_of_birth from patient where patient_id = " & gnCurrentPatientId.ToString
        rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, SQLStmt)

        If rdr.Read Then
            sPatientName = sNullToEmpty(rdr("first_name")) & " " & sNullToEmpty(rdr("last_name"))
            sSex = sNullToEmpty(rdr("sex"))
            dbirthdate = dtNullToEmpty(rdr("date_of_birth"))
        End If
        rdr.Close()

        If cmbCase.Text <> "" Then
            SQLStmt = "select name from offices a, cases b where a.office_id = b.office_id and b.patient_id = " & gnCurrentPatientId.ToString & " and b.case_id = " & _CaseId(cmbCase.SelectedIndex).ToString
            rdr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, SQLStmt)

            If rdr.Read Then
                sOfficeTitle = sNullToEmpty(rdr("name"))
            End If
            rdr.Close()
        End If

        gc.PatientName = sPatientName
        ' Any sex value other than "Male", including an empty one, is charted as Female.
        If sSex = "Male" Then
            gc.PatientSex = GrowthCharts.GrowthCharts.Sex.Male
        Else
            gc.PatientSex = GrowthCharts.GrowthCharts.Sex.Female
        End If
        gc.PatientBirthDate = dbirthdate
        gc.OfficeTitle = sOfficeTitle
        gc.TypeOfPatient = GrowthCharts.GrowthCharts.PatientType.Child

        ' Uses the same flag that decided how LoadVisits computed the heights, so the values and
        ' the chart units agree.
        If gPMPVersion Then
            gc.UnitsOfMeasure = GrowthCharts.GrowthCharts.Units.English
        Else
            gc.UnitsOfMeasure = GrowthCharts.GrowthCharts.Units.Metric

        End If

        If rbBMI.Checked Then
            gc.GraphChoice = GrowthCharts.GrowthCharts.TypeofGraph.BMI
        Else
            gc.GraphChoice = GrowthCharts.GrowthCharts.TypeofGraph.Height
        End If

        Dim LvItem As ListViewItem
        Dim Index As Integer
        ' Index advances for every row, checked or not, so it stays aligned with _VisitDateTable.
        ' For example, if row 2 is unchecked it is skipped, but row 3 still reads date 3. The
        ' subitems are passed as BMI (4), height (3) and weight (5).
        For Each LvItem In lvVisits.Items
            If LvItem.Checked = True Then
                gc.AddVisitData(CDate(_VisitDateTable(Index)), CDbl(LvItem.SubItems(4).Text), CDbl(LvItem.SubItems(3).Text), CDbl(LvItem.SubItems(5).Text))
            End If
            Index = Index + 1
        Next

        ' Any result other than Errors.None shows the numeric code and stops before an image is
        ' produced.
        Dim validate As Integer = gc.Validate()

        Select Case validate
            Case GrowthCharts.GrowthCharts.Errors.None
                Graphimage = gc.DisplayImage

            Case Else
                MessageBox.Show("Validation Error: " & validate.ToString)
                Exit Sub

        End Select
        If Not Graphimage Is Nothing Then
            Dim frm As New GrowthChartingImage(Graphimage)
            CenterWindowInTab(frm)
            frm.Show()

        End If
    End Sub

    ''' <summary>
    ''' Unchecks every visit so the user can then check only the ones to chart.
    ''' </summary>
    Private Sub pbClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClearSelected.Click
        Dim LvItem As ListViewItem

        For Each LvItem In lvVisits.Items
            LvItem.Checked = False
        Next
    End Sub

    Private Structure StructAudits
        Public OriginalValue As String
        Public CurrentValue As String
        Public Column As String
    End Structure

End Class
