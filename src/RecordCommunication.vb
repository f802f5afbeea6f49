' Records whether a patient communication (an electronic copy, a clinical summary or timely access
' to information) met its business-day deadline. The constructor takes a type code of 1, 2 or 3
' and shows the matching date control. For type 2 it also loads the patient's visit dates and the
' provider's stage. LoadComplete then clears the loading flag and runs the first check.
' ValidateDates recomputes the shared Success and BusinessDays fields whenever the date, visit or
' override changes, counting weekdays with WorkingDays. When the form closes with rbOn checked,
' those fields are written as one row into patient_communication.
Imports System.ComponentModel
Imports Melralin.Solutions.swdbhelper.dbHelper
Imports Melralin.Solutions.globals.swglobals
Imports Melralin.Solutions.swfrmBase
Imports Melralin.Solutions.swfrmStandard

Public Class RecordCommunication
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Communication type code: 1 is a copy (COPY), 2 a clinical summary (SUMM), 3 timely access
    ''' (TIME); any other value shows no type-specific controls and writes nothing on close.
    ''' </summary>
    Dim _CommType As Integer
    Dim _PatientId As Integer
    ''' <summary>
    ''' True from construction until LoadComplete, so control events raised while the form is being
    ''' set up do not run the deadline checks or show message boxes.
    ''' </summary>
    Dim bLoading As Boolean
    ''' <summary>
    ''' Y or N result of the latest ValidateDates run; it is stored as the success column when the
    ''' form closes.
    ''' </summary>
    Dim Success As String
    ''' <summary>
    ''' Visit date as a short date string; used to preselect the visit in cmbVisit and to look up
    ''' the provider in GetProviderStage.
    ''' </summary>
    Dim _ToDt As String
    Dim _allInfoProvided As Boolean
    ''' <summary>
    ''' Read from the providers table; only the exact value Stage 2 selects the tighter
    ''' clinical-summary limit, and anything else, including never set, uses the looser one.
    ''' </summary>
    Dim MuStage As String
    ''' <summary>
    ''' Weekday count from the relevant date to today, as last computed by ValidateDates; it stays 0
    ''' when the check exits early or no date was evaluated.
    ''' </summary>
    Dim BusinessDays As Integer

    Sub New(ByVal CommType As Integer, ByVal ToDt As String, ByVal AllInfoProvided As Boolean)
        bLoading = True
        Success = "Y"
        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        _CommType = CommType
        ' _ToDt must be assigned before LoadVisitDates and GetProviderStage below, since both read
        ' it.
        _ToDt = ToDt
        _allInfoProvided = AllInfoProvided
        If CommType = 1 Then
            lblInstructions.Text = "Electronic Copy: This must be provided within 3 business days of being requested."
            lblElectronicCopy.Visible = True
            dtpRequestDt.Visible = True
            lblClinicalSummary.Visible = False
            cmbVisit.Visible = False
        ElseIf CommType = 2 Then
            lblInstructions.Text = "STAGE 1: clinical Summaries provided within 3 business days of the patients visit." & vbNewLine & _
            "STAGE 2: clinical Summaries provided within 1 business days of the patients visit."
            lblElectronicCopy.Visible = False
            dtpRequestDt.Visible = False
            lblClinicalSummary.Visible = True
            cmbVisit.Visible = True
            ' Loading visits sets cmbVisit.SelectedIndex, which raises SelectedIndexChanged;
            ' bLoading is still True, so ValidateDates returns without checking.
            LoadVisitDates()
            GetProviderStage()
        ElseIf CommType = 3 Then
            lblInstructions.Text = "Timely Access: This must be provided within 4 business days of information being available."

            lblElectronicCopy.Visible = True
            lblElectronicCopy.Text = "Information available on:"
            dtpRequestDt.Visible = True
            lblClinicalSummary.Visible = False
            cmbVisit.Visible = False
        End If


        ' Missing sections replace whichever instruction text was set above, and ValidateDates
        ' will also mark the record as failed.
        If Not AllInfoProvided Then
            lblInstructions.Text = "All the required sections were not selected for inclusion in this report."
        End If

        Me.ColorCheckedControls = True
        Me.rbOff.ZCheckedColor = 2
        Me.rbOff.bInitialized = True

        Me.rbOn.ZCheckedColor = 2
        Me.rbOn.bInitialized = True

        dtpRequestDt.bSkipValueChangedFormating = True

    End Sub

#End Region

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        Dim dr As SqlClient.SqlDataReader
        Dim LoadSql As String = ""

        rbOn.Checked = True

        ' Clearing the flag before ValidateDates is what lets this first check actually run and
        ' set Success and BusinessDays.
        bLoading = False

        ValidateDates()
    End Function

    Private Sub AlertViewer_Closing(ByVal sender As Object, _
     ByVal e As System.ComponentModel.CancelEventArgs) _
     Handles MyBase.Closing

        Dim str1 As String = ""

        ' Success and BusinessDays are used as ValidateDates last left them; no new check is run
        ' here.
        If Me.rbOn.Checked Then
            If _CommType = 1 Then   'For copies, need to track date the copy is requested, business days, and completion date
                str1 = "insert into patient_communication (patient_id, communication_id, communication_type, create_dt, request_dt, success, business_days) values "
                ' The u format yields yyyy-MM-dd HH:mm:ssZ, so the first 10 characters keep only
                ' the date part for create_dt and request_dt.
                str1 = str1 & " (" & gnCurrentPatientId.ToString & ", " & GetKey("patient_communication", "communication_id").ToString & ", " & "'COPY', " & "'" & Today.ToString("u").Substring(0, 10) & "', '" & dtpRequestDt.Value.ToString("u").Substring(0, 10) & "', " & "'" & Success & "'," & BusinessDays.ToString & ")"
            ElseIf _CommType = 2 Then   'Clinical Summaries - need to know if passed or failed
                str1 = "insert into patient_communication (patient_id, communication_id, communication_type, create_dt, request_dt, success, business_days) values " 'need to track visit date, business days, date the check was done
                ' For summaries request_dt holds the selected visit text as shown in the combo,
                ' with single quotes doubled by QuoteLiteral.
                str1 = str1 & " (" & gnCurrentPatientId.ToString & ", " & GetKey("patient_communication", "communication_id").ToString & ", " & "'SUMM', " & "'" & Today.ToString("u").Substring(0, 10) & "', " & "'" & QuoteLiteral(Me.cmbVisit.Text) & "', " & "'" & Success & "'," & BusinessDays.ToString & ")"
            ElseIf _CommType = 3 Then   'Info Provided - need to know date requested, business days and result
                str1 = "insert into patient_communication (patient_id, communication_id, communication_type, create_dt, request_dt, success, business_days) values "
                str1 = str1 & " (" & gnCurrentPatientId.ToString & ", " & GetKey("patient_communication", "communication_id").ToString & ", " & "'TIME', " & "'" & Today.ToString("u").Substring(0, 10) & "', " & "'" & dtpRequestDt.Value.ToString("u").Substring(0, 10) & "', " & "'" & Success & "'," & BusinessDays.ToString & ")"
            End If

            ' A type code outside 1 to 3 leaves str1 empty, so nothing is executed.
            If str1 <> "" Then
                ExecuteNonQuery(gDBConnection1, CommandType.Text, str1)
            End If

        End If  'If not checked, wasn't updated, so leave unset

    End Sub

    Private Sub dtpRequestDt_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpRequestDt.ValueChanged
        ValidateDates()
    End Sub

    Private Sub cmbVisit_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbVisit.SelectedIndexChanged
        ValidateDates()
    End Sub

    Private Sub ValidateDates()
        ' Each run starts from a pass and a plain label; only a failing condition below turns it
        ' to N and red.
        Success = "Y"
        lblInstructions.BackColor = Color.Transparent

        If Not bLoading Then
            ' Missing report sections fail the record regardless of dates or the override box, and
            ' BusinessDays is not recomputed.
            If Not _allInfoProvided Then
                Success = "N"
                lblInstructions.BackColor = Color.Red
                MessageBox.Show("All of the information required was not selected to meet meaningful use requirements")
                Exit Sub
            End If

            If _CommType = 1 Then
                ' Example: a request on Monday checked on Friday counts Monday to Thursday, 4
                ' days, which exceeds 3 and fails unless cbOverride is checked; checked on
                ' Thursday it counts 3 and passes.
                BusinessDays = WorkingDays(dtpRequestDt.Value, Now.Date)

                If BusinessDays > 3 Then
                    If Not Me.cbOverride.Checked Then
                        Success = "N"
                        lblInstructions.BackColor = Color.Red
                        MessageBox.Show("The date selected for the request date falls outside the necessary 3 day requirement for meaningful use")
                    End If
                End If
            ElseIf _CommType = 2 Then
                ' An empty visit text skips the check, leaving Success as Y.
                If Me.cmbVisit.Text <> "" Then  'Dont verify until a date is selected
                    BusinessDays = WorkingDays(CDate(Me.cmbVisit.Text), Now.Date)

                    ' Stage 2 fails above 2 counted weekdays and any other stage above 4; since
                    ' WorkingDays counts the visit day itself, a Monday visit checked on Wednesday
                    ' counts 2 and passes.
                    If MuStage = "Stage 2" Then
                        If BusinessDays > 2 Then
                            If Not Me.cbOverride.Checked Then
                                Success = "N"
                                lblInstructions.BackColor = Color.Red
                                MessageBox.Show("The date selected for the request date falls outside the necessary 1 day requirement for meaningful use")
                            End If
                        End If
                    Else
                        If BusinessDays > 4 Then
                            If Not Me.cbOverride.Checked Then
                                Success = "N"
                                lblInstructions.BackColor = Color.Red
                                MessageBox.Show("The date selected for the request date falls outside the necessary 3 day requirement for meaningful use")
                            End If
                        End If
                    End If



                End If
            ElseIf _CommType = 3 Then
                If dtpRequestDt.Value.ToString <> "" Then
                    BusinessDays = WorkingDays(dtpRequestDt.Value.Date, Now.Date)

                    ' Example: information available on a Monday and checked the following Monday
                    ' counts Monday to Friday, 5 days, and fails unless overridden.
                    If BusinessDays > 4 Then
                        If Not Me.cbOverride.Checked Then
                            Success = "N"
                            lblInstructions.BackColor = Color.Red
                            MessageBox.Show("The date selected for the information availalbe on falls outside the necessary 4 day requirement for meaningful use")
                        End If
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub LoadVisitDates()
        Dim sSql As String
        Dim dr As SqlClient.SqlDataReader
        Dim counter As Integer = 0
        Dim nSelected As Integer

        Me.cmbVisit.Items.Clear()

        ' Visits come newest first, so when no date matches _ToDt, nSelected stays 0 and the most
        ' recent visit is selected.
        sSql = "select visit_date, visit_id from visits where patient_id = " & gnCurrentPatientId.ToString & " order by visit_date desc"
        dr = ExecuteReader(gDBConnection1, CommandType.Text, sSql)

        Do While dr.Read
            Me.cmbVisit.Items.Add(dr.GetDateTime(0).ToShortDateString)
            ' Dates are compared as short date strings, so _ToDt must use the same format; if
            ' several visits share the date, the last one read wins.
            If dr.GetDateTime(0).ToShortDateString = _ToDt Then
                nSelected = counter
            End If
            counter = counter + 1
        Loop

        dr.Close()

        If Me.cmbVisit.Items.Count > 0 Then
            Me.cmbVisit.SelectedIndex = nSelected
            ' The combo is disabled once filled, so the user cannot check the summary against a
            ' different visit.
            Me.cmbVisit.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Counts Monday-to-Friday days from StartDate up to but not including EndDate, with no holiday
    ''' handling. Example: Friday to the following Tuesday counts Friday and Monday, giving 2. A
    ''' StartDate on or after EndDate returns 0.
    ''' </summary>
    Public Function WorkingDays(ByVal StartDate As DateTime, ByVal EndDate As DateTime) As Long

        'Declare a variable to get an integer value for amount of working days
        Dim intWorkDays As Long
        intWorkDays = 0

        'Loop through the start date until it equals the end date
        Do Until StartDate >= EndDate

            'With the weekday function, Sunday is 1 and Saturday is 7
            Select Case Weekday(StartDate, FirstDayOfWeek.Sunday)
                'Add a day if what we are looking at is a weekday
                Case 1, 7
                    intWorkDays = intWorkDays
                Case 2, 3, 4, 5, 6
                    intWorkDays = intWorkDays + 1
            End Select

            StartDate = StartDate.AddDays(1)
        Loop

        Return intWorkDays

    End Function

    Private Sub cbOverride_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbOverride.CheckedChanged
        ValidateDates()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the text stays inside a SQL string literal; Nothing becomes an
    ''' empty string.
    ''' </summary>
    Private Shared Function QuoteLiteral(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Sets MuStage from the provider linked to the visit on _ToDt: first the treating provider on
    ''' that visit's daily treatments, then the visit's case provider as a fallback.
    ''' </summary>
    Private Sub GetProviderStage()
        Dim sSql As String
        Dim nProvider As Integer
        Dim dr As SqlClient.SqlDataReader

        sSql = "select treating_provider_id " & _
                "  from visits a, phys_exam_daily_treatments b " & _
                " where a.patient_id = " & gnCurrentPatientId.ToString & _
                " and a.visit_id = b.visit_id " & _
                " and a.visit_date = '" & QuoteLiteral(_ToDt) & _
                "' order by visit_date desc"
        dr = ExecuteReader(gDBConnection1, CommandType.Text, sSql)

        If dr.Read Then
            nProvider = intNullToEmpty(dr("treating_provider_id"))
        End If

        dr.Close()

        ' Falls back to the case provider when no treatment row was read or its provider came to
        ' 0.
        If nProvider = 0 Then
            sSql = "select provider_id " & _
                    "  from visits a, cases b " & _
                    " where a.patient_id = " & gnCurrentPatientId.ToString & _
                    " and a.patient_id = b.patient_id " & _
                    " and a.case_id = b.case_id " & _
                    " and a.visit_date = '" & QuoteLiteral(_ToDt) & _
                    "' order by visit_date desc"
            dr = ExecuteReader(gDBConnection1, CommandType.Text, sSql)

            If dr.Read Then
                nProvider = intNullToEmpty(dr("provider_id"))
            End If

            dr.Close()
        End If

        ' With no provider found, MuStage stays unset, so ValidateDates applies the non-Stage 2
        ' limit.
        If nProvider > 0 Then
            sSql = "select mustage " & _
                   " from providers where provider_id = " & nProvider.ToString

            dr = ExecuteReader(gDBConnection1, CommandType.Text, sSql)

            If dr.Read Then
                MuStage = sNullToEmpty(dr("mustage"))
            End If

            dr.Close()
        End If
    End Sub
End Class
