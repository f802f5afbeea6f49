Imports System.Data.SqlClient
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports melralin.solutions.globals

Namespace SchedulerShared

    ''' <summary>
    ''' Shows one record's report: reads it from the database, gives it to the report engine and shows the
    ''' exported text page in a read-only box.
    ''' </summary>
    Public Class ReportViewer
        Inherits Form

        ''' <summary>
        ''' The constructor never branches on this value; the exam flag alone picks the report file
        ''' and title.
        ''' </summary>
        Public Enum ReportType
            PATIENT_ORTHOTICS
        End Enum

        Friend ReadOnly txtReport As TextBox

        ''' <summary>
        ''' The whole report is produced here, before the form is shown: build the text box, load
        ''' the report, give it data and parameters, then export it to text.
        ''' </summary>
        Public Sub New(ByVal patientId As Integer, ByVal recordId As Integer, ByVal type As ReportType, ByVal exam As Boolean)
            txtReport = New TextBox()
            txtReport.Name = "txtReport"
            txtReport.Multiline = True
            txtReport.ReadOnly = True
            txtReport.ScrollBars = ScrollBars.Both
            txtReport.WordWrap = False
            ' A monospaced font with word wrap off keeps the columns of the text export lined up.
            txtReport.Font = New Font(FontFamily.GenericMonospace, 9)
            txtReport.Dock = DockStyle.Fill
            Controls.Add(txtReport)
            Size = New Size(760, 400)

            Dim report As New ReportDocument()
            ' The exam flag picks between the two report files, and the window title follows the
            ' same choice.
            report.Load(If(exam, "PatientOrthoticsExam.rpt", "PatientOrthotics.rpt"))
            Text = If(exam, "Orthotic Exam", "Orthotic Order")
            ' The data set and both parameters must all be in place before ExportToStream below
            ' renders the report.
            report.SetDataSource(OrthoticsData(patientId, recordId, exam))
            report.SetParameterValue("Patient", PatientName(patientId))
            report.SetParameterValue("Printed", Now.ToString())
            Using reader As New StreamReader(report.ExportToStream(ExportFormatType.Text))
                ' A multiline TextBox breaks lines only at CR LF, so each bare LF in the export is
                ' widened to CR LF.
                txtReport.Text = reader.ReadToEnd().Replace(vbLf, vbCrLf)
            End Using
        End Sub

        ''' <summary>The caller makes the viewer a child for the patient tab; with no parent to hold it, it is shown as a window of its own.</summary>
        Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
            ' A form made non-top-level but never given a parent would not appear. Turning
            ' TopLevel back on just before it becomes visible lets it open as its own window.
            ' Hiding is not affected.
            If value AndAlso Not TopLevel AndAlso Parent Is Nothing Then TopLevel = True
            MyBase.SetVisibleCore(value)
        End Sub

        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            MyBase.OnShown(e)
            ' Runs after the form is first shown. It leaves the caret at the start with no text
            ' highlighted.
            txtReport.Select(0, 0)
        End Sub

        Private Shared Function Query(ByVal name As String, ByVal sql As String, ByVal patientId As Integer, ByVal recordId As Integer) As DataTable
            Dim table As New DataTable(name)
            Dim cmd As New SqlCommand(sql, swglobals.gDBConnection1)
            cmd.Parameters.AddWithValue("@patient_id", patientId)
            cmd.Parameters.AddWithValue("@record_id", recordId)
            Using adapter As New SqlDataAdapter(cmd)
                adapter.Fill(table)
            End Using
            Return table
        End Function

        Private Shared Function PatientName(ByVal patientId As Integer) As String
            ' Record id 0 is passed only because Query needs one; this SQL does not use it.
            Dim t As DataTable = Query("patient", "SELECT first_name, last_name FROM dbo.patient WHERE patient_id = @patient_id", patientId, 0)
            If t.Rows.Count = 0 Then Return ""
            ' If one name part is null, only the other part is shown. If both are null, Trim
            ' leaves "".
            Return (swglobals.sNullToEmpty(t.Rows(0)("first_name")) & " " & swglobals.sNullToEmpty(t.Rows(0)("last_name"))).Trim()
        End Function

        ''' <summary>The order (type, provider, office, dates, footwear, prices, notes), its diagnosis codes and, for the exam, the findings.</summary>
        Private Shared Function OrthoticsData(ByVal patientId As Integer, ByVal recordId As Integer, ByVal exam As Boolean) As DataSet
            Dim data As New DataSet()
            ' The LEFT JOINs keep the order row even when its type, provider or office has no
            ' match; those columns are then null. The type is matched by casting orthotic_type_id
            ' to text, the form lookup_items.id is compared in.
            data.Tables.Add(Query("Order",
                "SELECT o.orthotic_id, o.description, t.text orthotic_type, p.last_name + ', ' + p.first_name provider, f.name office, " &
                "o.exam_dt, o.dispensing_dt, o.heel_pattern_l, o.heel_pattern_r, o.forefoot_pattern_l, o.forefoot_pattern_r, " &
                "o.footwear_type_l, o.footwear_type_r, o.shoe_size_l, o.shoe_size_r, o.exam_price, o.custom_price, o.paid_in_full, " &
                "o.prognosis, o.misc_note, o.diagnosis_note " &
                "FROM dbo.patient_orthotics o " &
                "LEFT JOIN dbo.lookup_items t ON t.list_id = 77 AND t.id = CAST(o.orthotic_type_id AS varchar(50)) " &
                "LEFT JOIN dbo.providers p ON p.provider_id = o.provider_id " &
                "LEFT JOIN dbo.offices f ON f.office_id = o.office_id " &
                "WHERE o.patient_id = @patient_id AND o.orthotic_id = @record_id", patientId, recordId))
            ' The comma join drops any diagnosis link whose diagnostic_id has no code row.
            ' sequence_no keeps the codes in the order they were entered.
            data.Tables.Add(Query("Diagnosis",
                "SELECT b.code, b.description FROM dbo.patient_orthotics_diagnosis a, dbo.diagnostic_codes b " &
                "WHERE a.patient_id = @patient_id AND a.orthotic_id = @record_id AND a.diagnostic_id = b.diagnostic_id ORDER BY a.sequence_no", patientId, recordId))
            If exam Then
                ' One line a finding that was recorded: the columns of the record that are not on the order.
                Dim all As DataTable = Query("all", "SELECT * FROM dbo.patient_orthotics WHERE patient_id = @patient_id AND orthotic_id = @record_id", patientId, recordId)
                Dim findings As New DataTable("Findings")
                findings.Columns.Add("finding")
                findings.Columns.Add("value")
                ' The excluded names are the four id columns plus every column name of the Order
                ' table. Real columns such as exam_dt are removed, while aliases such as provider
                ' or office match nothing here. For example, a non-null column named in neither
                ' list becomes one Findings row.
                Dim notFindings As New List(Of String)(New String() {"patient_id", "orthotic_type_id", "provider_id", "office_id"})
                For Each c As DataColumn In data.Tables("Order").Columns
                    notFindings.Add(c.ColumnName)
                Next
                ' When the record is missing, the Findings table is still added, but empty, so in
                ' exam mode the report always gets the table.
                If all.Rows.Count > 0 Then
                    For Each c As DataColumn In all.Columns
                        ' Null columns are skipped, so only recorded values become lines. Both
                        ' Findings columns are String-typed, so each value is stored as its text
                        ' form.
                        If notFindings.Contains(c.ColumnName) OrElse IsDBNull(all.Rows(0)(c)) Then Continue For
                        findings.Rows.Add(c.ColumnName, all.Rows(0)(c))
                    Next
                End If
                data.Tables.Add(findings)
            End If
            Return data
        End Function

    End Class

End Namespace
