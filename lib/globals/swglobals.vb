Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace melralin.solutions.globals

    ''' <summary>The program's shared settings and current ids, and the helpers every screen calls.</summary>
    Public Module swglobals

        ''' <summary>
        ''' Two long-lived connections are shared by screens. gConnectionString is used by
        ''' OpenConnection to make fresh, separate connections.
        ''' </summary>
        Public gDBConnection1 As SqlConnection
        Public gDBConnection2 As SqlConnection
        Public gConnectionString As String

        ''' <summary>
        ''' These ids describe the current context. gnCurrentPatientId feeds ReLoadPatientLabs, and
        ''' gnEmployeeId is written into every audit row and its hash.
        ''' </summary>
        Public gnCurrentPatientId As Integer
        Public gnCurrentCaseId As Integer
        Public gnCurrentVisitId As Integer
        Public gnCurrentProviderId As Integer
        Public gnEmployeeId As Integer
        ''' <summary>
        ''' This offset is passed to dbo.offsetdate to compute the audit row's create_dt on the
        ''' server.
        ''' </summary>
        Public gTimeOffset As Integer

        Public gDrFirstEnabled As Boolean
        Public gCertified As Boolean
        Public gRxNormDatabaseAvailable As Boolean
        Public gShowNDCRxNormCodes As Boolean
        Public gRcopiaUserID As String
        Public gRcopiaSecretKey As String
        Public gRcopiaPracticeUserName As String
        Public gRcopiaPortalSystemName As String
        Public gRcopiaPatientSystemName As String
        Public gRcopiaPracticeName As String
        Public gRcopiaApp As String
        Public gRcopiaDownloadURL As String
        Public gRcopiaUploadURL As String
        Public gRcopiaURL As String
        Public gRcopiaDebug As Boolean
        Public gComputerName As String
        Public gApplicationExeDirectory As String
        Public gDefaultDiagnosisCategoryId As Integer
        Public gRunningQuixote As Boolean
        Public gPMPVersion As Boolean
        Public gNotesLockingNoDays As Integer
        Public gLockedNotesEnabled As Boolean
        Public gInPhaseEnabled As Boolean
        Public gDebugHealthVault As Boolean

        Public Structure structRcopiaDiagnosis
            Public DiagnosisCode As String
            Public DiagnosisDesc As String
            Public ExternalId As String
            Public DiagnosticId As Integer
            Public VisitId As Integer
            Public PhysExamDiagnosisId As Integer
            Public Status As String
            Public Deleted As String
        End Structure

        ''' <summary>
        ''' Nothing and DBNull both give "". Any other value goes through CStr, so a number 42
        ''' becomes "42".
        ''' </summary>
        Public Function sNullToEmpty(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return CStr(value)
        End Function

        ''' <summary>
        ''' Nothing and DBNull both give 0. CInt rounds halves to even, so 2.5 gives 2 and 3.5 gives
        ''' 4; numeric text such as "12" also converts.
        ''' </summary>
        Public Function intNullToEmpty(ByVal value As Object) As Integer
            If value Is Nothing OrElse IsDBNull(value) Then Return 0
            Return CInt(value)
        End Function

        ''' <summary>
        ''' This works the same way as intNullToEmpty but returns Long, for bigint columns.
        ''' </summary>
        Public Function bigintNullToEmpty(ByVal value As Object) As Long
            If value Is Nothing OrElse IsDBNull(value) Then Return 0
            Return CLng(value)
        End Function

        ''' <summary>Date.MinValue (= Nothing) for a null.</summary>
        Public Function dtNullToEmpty(ByVal value As Object) As Date
            If value Is Nothing OrElse IsDBNull(value) Then Return Date.MinValue
            Return CDate(value)
        End Function

        ''' <summary>
        ''' Each single quote is doubled so the value can sit inside a SQL string literal: it's
        ''' becomes it''s. Nothing gives "".
        ''' </summary>
        Public Function FixQuotesForSql(ByVal value As String) As String
            If value Is Nothing Then Return ""
            Return value.Replace("'", "''")
        End Function

        ''' <summary>A connection of its own, so a reader left open on gDBConnection1/2 does not block it.</summary>
        Public Function OpenConnection() As SqlConnection
            ' The connection is returned already open, and the caller owns it; every caller in
            ' this module disposes it with Using.
            Dim cn As New SqlConnection(gConnectionString)
            cn.Open()
            Return cn
        End Function

        ''' <summary>The next free key of a table: the highest key + 1.</summary>
        Public Function GetKey(ByVal tableName As String, ByVal keyColumn As String) As Integer
            ' The names are placed into the SQL text as given, so they must be valid identifiers.
            ' If the highest key is 41, the result is 42; on an empty table, ISNULL turns the null
            ' MAX into 0 and the result is 1.
            Using cn As SqlConnection = OpenConnection()
                Using cmd As New SqlCommand("SELECT ISNULL(MAX(" & keyColumn & "), 0) + 1 FROM " & tableName, cn)
                    Return CInt(cmd.ExecuteScalar())
                End Using
            End Using
        End Function

        ''' <summary>MD5 of the text as lowercase hex (the tamper check kept in audit_log.hash_value).</summary>
        Public Function CreateHash(ByVal value As String) As String
            Dim hex As New StringBuilder()
            Using md5 As MD5 = MD5.Create()
                ' The text is hashed as UTF-8 bytes, and each of the 16 bytes becomes two
                ' lowercase hex digits, giving 32 characters.
                For Each b As Byte In md5.ComputeHash(Encoding.UTF8.GetBytes(value))
                    hex.Append(b.ToString("x2"))
                Next
            End Using
            Return hex.ToString()
        End Function

        ''' <summary>Writes one audit_log row, with the same columns and hash as the inline inserts in DrFirstXMLTools.</summary>
        Public Sub AuditInsert(ByVal screenId As Integer, ByVal patientId As Integer, ByVal caseId As Integer, ByVal visitId As Integer, ByVal originalValue As String, ByVal currentValue As String, ByVal tableName As String, ByVal columnName As String, ByVal action As String)
            Dim rtdate As Date = Now
            ' The fields are joined in a fixed order, with no separators, and end with the time to
            ' the minute. This is the same minute stored in computer_dt, so the hash can be
            ' rebuilt from the stored row. A Nothing string adds nothing to the joined text, which
            ' matches the "" stored by sNullToEmpty.
            Dim hash As String = CreateHash(screenId.ToString & patientId.ToString & caseId.ToString & visitId.ToString & originalValue & currentValue & gnEmployeeId.ToString & tableName & columnName & action & rtdate.ToString("yyyyMMddHHmm"))
            Dim sql As String = "INSERT INTO dbo.audit_log (screen_id, patient_id, case_id, visit_id, original_version, current_version, create_dt, create_employee_id, table_name, column_name, action, hash_value, computer_dt) " & _
                "VALUES (@screen_id, @patient_id, @case_id, @visit_id, @original_version, @current_version, dbo.offsetdate(@offset), @employee_id, @table_name, @column_name, @action, @hash_value, @computer_dt)"
            Using cn As SqlConnection = OpenConnection()
                Using cmd As New SqlCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@screen_id", screenId)
                    cmd.Parameters.AddWithValue("@patient_id", patientId)
                    cmd.Parameters.AddWithValue("@case_id", caseId)
                    cmd.Parameters.AddWithValue("@visit_id", visitId)
                    cmd.Parameters.AddWithValue("@original_version", sNullToEmpty(originalValue))
                    cmd.Parameters.AddWithValue("@current_version", sNullToEmpty(currentValue))
                    cmd.Parameters.AddWithValue("@offset", gTimeOffset)
                    cmd.Parameters.AddWithValue("@employee_id", gnEmployeeId)
                    cmd.Parameters.AddWithValue("@table_name", sNullToEmpty(tableName))
                    cmd.Parameters.AddWithValue("@column_name", sNullToEmpty(columnName))
                    cmd.Parameters.AddWithValue("@action", sNullToEmpty(action))
                    cmd.Parameters.AddWithValue("@hash_value", hash)
                    ' Seconds are dropped so this value matches the yyyyMMddHHmm used in the hash.
                    cmd.Parameters.AddWithValue("@computer_dt", New Date(rtdate.Year, rtdate.Month, rtdate.Day, rtdate.Hour, rtdate.Minute, 0))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        ''' <summary>Appends a dated line to PatientActivities.log in the temp folder.</summary>
        Public Sub LogErrorToFile(ByVal message As String)
            ' AppendAllText creates the file if it is missing. Each line starts with a sortable
            ' timestamp.
            File.AppendAllText(Path.Combine(Path.GetTempPath(), "PatientActivities.log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine)
        End Sub

        Public Sub GlobalErrorHandler(ByVal ex As Exception)
            ' The full exception text, including the stack trace, goes to the log; the user sees
            ' only the message.
            LogErrorToFile(ex.ToString)
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>Places a window not yet shown over the centre of the window that opens it.</summary>
        Public Sub CenterWindowInTab(ByVal frm As Form)
            ' The opener is the active form, or else the most recently opened form when no form in
            ' this program is active.
            Dim opener As Form = Form.ActiveForm
            If opener Is Nothing AndAlso Application.OpenForms.Count > 0 Then opener = Application.OpenForms(Application.OpenForms.Count - 1)
            ' With no opener, or when frm is itself the opener, Windows centers the form on the
            ' screen instead.
            If opener Is Nothing OrElse opener Is frm Then
                frm.StartPosition = FormStartPosition.CenterScreen
                Return
            End If
            frm.StartPosition = FormStartPosition.Manual
            ' Integer division centers frm over the opener. For example, opener at (100, 50) sized
            ' 800x600 and frm 400x300 gives (300, 200). Math.Max keeps the left and top edges from
            ' going below 0.
            frm.Location = New Point(Math.Max(0, opener.Left + (opener.Width - frm.Width) \ 2), Math.Max(0, opener.Top + (opener.Height - frm.Height) \ 2))
        End Sub

        Public Sub CenterMdiWindow(ByVal frm As Form)
            ' This is the same as CenterWindowInTab; both names share one behavior.
            CenterWindowInTab(frm)
        End Sub

        ''' <summary>Monday-Friday days after startDate up to and including endDate.</summary>
        Public Function WorkingDays(ByVal startDate As Date, ByVal endDate As Date) As Integer
            Dim days As Integer = 0
            ' Counting starts the day after startDate, and the time of day is ignored. Friday to
            ' the next Monday gives 1. An endDate on or before startDate gives 0.
            Dim d As Date = startDate.Date.AddDays(1)
            While d <= endDate.Date
                If d.DayOfWeek <> DayOfWeek.Saturday And d.DayOfWeek <> DayOfWeek.Sunday Then days += 1
                d = d.AddDays(1)
            End While
            Return days
        End Function

        ' ---- Medications: clinical decisions, "No Known Medications", MedlinePlus ----

        ''' <summary>The messages of the rules in clinical_decision_rules whose condition (a query taking @PatientId) returns rows for the patient.</summary>
        Public Function RunClinicalDecisions(ByVal patientId As Integer) As ArrayList
            ' A rule fires when its condition query returns at least one row. The messages come
            ' back in rule_id order.
            Dim alerts As New ArrayList
            Dim rules As New List(Of String())
            Using cn As SqlConnection = OpenConnection()
                Using cmd As New SqlCommand("SELECT message, condition_sql FROM dbo.clinical_decision_rules ORDER BY rule_id", cn)
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            rules.Add(New String() {CStr(rdr(0)), CStr(rdr(1))})
                        End While
                    End Using
                End Using
                ' All rules are read and their reader is closed before any condition runs, because
                ' a connection without MARS allows only one open reader at a time.
                For Each rule As String() In rules
                    Using cmd As New SqlCommand(rule(1), cn)
                        cmd.Parameters.AddWithValue("@PatientId", patientId)
                        Using rdr As SqlDataReader = cmd.ExecuteReader()
                            If rdr.Read() Then alerts.Add(rule(0))
                        End Using
                    End Using
                Next
            End Using
            Return alerts
        End Function

        ''' <summary>Stops the patient's "No Known Medications" entry once another current medication is listed.</summary>
        Public Sub FixNoKnowMedications(ByVal patientId As Integer)
            ' A medication counts as current when closed_dt is null or later than today. The entry
            ' is stopped only if another current medication exists; setting closed_dt to today
            ' then makes the entry not current by that same test.
            Dim sql As String = "UPDATE dbo.patient_medications SET status = 'InActive', closed_dt = @today " & _
                "WHERE patient_id = @patient_id AND medication = 'No Known Medications' AND (closed_dt IS NULL OR closed_dt > @today) " & _
                "AND EXISTS (SELECT * FROM dbo.patient_medications WHERE patient_id = @patient_id AND medication <> 'No Known Medications' AND (closed_dt IS NULL OR closed_dt > @today))"
            Using cn As SqlConnection = OpenConnection()
                Using cmd As New SqlCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@today", Today)
                    cmd.Parameters.AddWithValue("@patient_id", patientId)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' This blank 16x16 bitmap is created once and shared by every grid passed in.
        ''' </summary>
        Private mInfoIcon As Image

        ''' <summary>Puts the info icon (a blank placeholder) in column "info" of every data row.</summary>
        Public Sub GetImagesForInfoIcon(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid)
            If mInfoIcon Is Nothing Then mInfoIcon = New Bitmap(16, 16)
            Dim col As Integer = grid.Cols("info").Index
            ' The loop runs from the first row after the fixed header rows to the last row.
            For r As Integer = grid.Rows.Fixed To grid.Rows.Count - 1
                grid.SetCellImage(r, col, mInfoIcon)
            Next
        End Sub

        ''' <summary>
        ''' Shows MedlinePlus Connect (the active external education row's launch_path) for the selected row:
        ''' kind 1 a medication (its RxNorm code, else its NDC), kind 2 a lab (its LOINC code).
        ''' </summary>
        Public Sub LaunchMedline(ByVal kind As Integer, ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid)
            ' A row number below Rows.Fixed means a header row or no selection (-1), so there is
            ' nothing to look up.
            If grid.Row < grid.Rows.Fixed Then Return
            ' This is the code-system value used for the loinc_code column. Any kind other than 1
            ' takes this lab path.
            Dim codeSystem As String = "2.16.840.1.113883.6.1"
            Dim code As String
            If kind = 1 Then
                codeSystem = "2.16.840.1.113883.6.88"
                ' rxcui is tried first. When it is blank, the ndc column is used with its own
                ' code-system value.
                code = sNullToEmpty(grid(grid.Row, "rxcui"))
                If code = "" Then
                    codeSystem = "2.16.840.1.113883.6.69"
                    code = sNullToEmpty(grid(grid.Row, "ndc"))
                End If
            Else
                code = sNullToEmpty(grid(grid.Row, "loinc_code"))
            End If
            If code = "" Then
                MessageBox.Show("The selected row has no code to look up in MedlinePlus.")
                Return
            End If
            Dim url As String = ""
            Using cn As SqlConnection = OpenConnection()
                ' Only the first active external entry with a non-empty launch_path, in
                ' education_id order, is used.
                Using cmd As New SqlCommand("SELECT launch_path, append_to_url FROM dbo.education WHERE status = 'Active' AND external_source = 'Y' AND launch_path <> '' ORDER BY education_id", cn)
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        ' The code is escaped, so "12 34" becomes "12%2034". append_to_url is
                        ' added at the end exactly as stored.
                        If rdr.Read() Then url = CStr(rdr(0)) & "?mainSearchCriteria.v.cs=" & codeSystem & "&mainSearchCriteria.v.c=" & Uri.EscapeDataString(code) & sNullToEmpty(rdr(1))
                    End Using
                End Using
            End Using
            If url = "" Then
                MessageBox.Show("No active MedlinePlus education entry is set up.")
                Return
            End If
            ShowDocument(url, "MedlinePlus")
        End Sub

        ' ---- Orders, reports and patient education ----

        ''' <summary>
        ''' Shows a page (http) or a document (a file) in a window with the embedded browser, as the Rcopia screen
        ''' shows its pages: Process.Start of a URL or of a file fails under Mono.
        ''' </summary>
        Public Sub ShowDocument(ByVal path As String, Optional ByVal title As String = "")
            Dim page As New Form With {.Text = If(title = "", path, title), .Size = New Size(800, 600)}
            Dim browser As New AxSHDocVw.AxWebBrowser With {.Name = "wB", .Dock = DockStyle.Fill}
            page.Controls.Add(browser)
            ' Navigate takes both http addresses and file paths.
            browser.Navigate(path)
            ' The position is set before Show because StartPosition and Location apply when the
            ' form is first shown. Show is modeless, so the caller carries on right away.
            CenterWindowInTab(page)
            page.Show()
        End Sub

        ' ---- Lab results: the lists of the lab result's order and order item combos ----

        ''' <summary>Reloads combo 41 (PatientLabResultsEdit's order) with the current patient's lab orders.</summary>
        Public Sub ReLoadPatientLabs()
            ' Lab orders are listed newest first, each shown as, for example, "Lab #123".
            ReloadList(41, "SELECT patient_order_id, order_type + ' #' + CAST(patient_order_id AS varchar(10)) FROM dbo.patient_orders WHERE patient_id = @id AND order_type = 'Lab' ORDER BY patient_order_id DESC", gnCurrentPatientId)
        End Sub

        ''' <summary>Reloads combo 42 (PatientLabResultsEdit's linked item) with the items of the patient order chosen.</summary>
        Public Sub ReLoadPatientLabsItems(ByVal patientOrderId As String)
            ' patientOrderId must be numeric text, because CInt of an empty or non-numeric string
            ' throws.
            ReloadList(42, "SELECT o.order_id, o.description FROM dbo.patient_orders_detail d, dbo.orders o WHERE d.order_id = o.order_id AND d.patient_order_id = @id ORDER BY o.description", CInt(patientOrderId))
        End Sub

        Private Sub ReloadList(ByVal comboBoxId As Integer, ByVal listSql As String, ByVal id As Integer)
            Using cn As SqlConnection = OpenConnection()
                Dim cmd As New SqlCommand(listSql, cn)
                cmd.Parameters.AddWithValue("@id", id)
                ' The items are read while the connection is still open inside Using, and are
                ' stored in the shared ReloadedLists slot for that combo id.
                Melralin.Solutions.swWindowControls.swComboBox.ReloadedLists(comboBoxId) = Melralin.Solutions.swWindowControls.swComboBox.ReadItems(cmd)
            End Using
        End Sub

    End Module

End Namespace
