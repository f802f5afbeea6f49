' Merges a patient's stored problem list with the problems listed in a CCDA document. The
' constructor parses the XML and fills fgFile from the document's problem section. It then maps
' each SNOMED id to ICD9 codes and adds any code missing from diagnostic_codes. Finally Populate
' fills fgCurrent from the patient's latest visit. The user moves rows from either grid into fgNew
' and back; a moved row is hidden rather than deleted. On save, merged file rows are written to
' the visit, unkept current diagnoses are resolved, clinical decisions run, and a
' transition-of-care row is recorded using the _visitId, _caseId and _providerId that Populate
' found.
Imports C1.Win.C1FlexGrid
Imports System.Xml
Imports System.IO
Imports melralin.solutions.globals
Imports melralin.solutions.swdbhelper
''' <summary>
''' Builds on the standard save form; SaveComplete and LoadComplete override its hooks.
''' </summary>
Public Class MergeProblemsCCDA
    Inherits swfrmStandardSave.swfrmStandardSave
    Private _xml As String = ""
    Private xmlDoc As New XmlDocument

    ''' <summary>
    ''' The order of steps matters. The XML must be loaded before extraction, extraction must finish
    ''' before InsertNewICD9 can see codes and ids, and Populate runs last. LoadXml sits outside the
    ''' Try, so a parse failure propagates to the caller instead of showing the message.
    ''' </summary>
    Public Sub New(ByVal xml As String)
        MyBase.New()
        InitializeComponent()
        _xml = xml
        ' Each grid keeps only its header row 0, which is why every row loop below skips index 0.
        fgCurrent.Rows.Count = 1
        fgFile.Rows.Count = 1
        fgNew.Rows.Count = 1
        bManualSave = True
        ' Cleared before LoadXml so that external references in the document are not fetched while
        ' parsing.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.LoadXml(_xml)
        Try
            ExtractFromCCDA()
        Catch ex As Exception
            MsgBox("This is not a valid CCDA.")
        End Try

        ' Must follow ExtractFromCCDA, because it relies on the code and diagnostic_id that
        ' GetICD9 wrote into each file row.
        InsertNewICD9()
        Populate()
    End Sub

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        MyBase.ZTableName = "xxx"
    End Function

    ''' <summary>
    ''' Looks up the ICD9 code and local diagnostic id for every file row with a non-empty SNOMED
    ''' id. When a SNOMED id maps to several ICD9 codes, each result overwrites the previous one, so
    ''' only the last code returned stays on the row.
    ''' </summary>
    Private Sub GetICD9()
        Try
            For Each row As Row In fgFile.Rows
                If row.Index > 0 Then
                    If Not row.Item("snomed_ct_id") = 0 And Not row.Item("snomed_ct_id") = "" Then
                        ' The *= join keeps every mapped ICD9 code even when diagnostic_codes has
                        ' no matching row. In that case diagnostic_id comes back null and is
                        ' passed through intNullToEmpty. Quotes in the SNOMED id are doubled
                        ' before it is embedded.
                        Dim sQuery As String = "" & _
                            "SELECT icd9.ICD9_CODE, dc.diagnostic_id FROM codes..ICD9CM_to_SNOMED icd9, diagnostic_codes dc " & _
                            "WHERE CONCEPTID =  '" & Replace(CStr(row.Item("snomed_ct_id")), "'", "''") & "' " & _
                            "AND icd9.ICD9_CODE *= dc.code " & _
                            ""
                        Dim sr As SqlClient.SqlDataReader = melralin.solutions.swdbhelper.dbHelper.ExecuteReader(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
                        Do While sr.Read()
                            row.Item("code") = swglobals.sNullToEmpty(sr.Item("ICD9_CODE"))
                            row.Item("diagnostic_id") = swglobals.intNullToEmpty(sr.Item("diagnostic_id"))
                        Loop
                        sr.Close()
                    End If

                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Error Getting ICD9 code.")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the ICD9 codes for a single row. The first result fills the row itself, and each
    ''' further result adds a new fgFile row that copies the description, status, dates and SNOMED
    ''' id. For example, a SNOMED id mapping to three ICD9 codes yields the original row plus two
    ''' added rows, one code each. If nothing maps, the row keeps the "unavailable" code set during
    ''' extraction.
    ''' </summary>
    Private Sub GetICD9(ByRef _row As Row)
        Try
            Dim i As Integer = 0
            If _row.Index > 0 Then
                If Not _row.Item("snomed_ct_id") = 0 And Not _row.Item("snomed_ct_id") = "" Then
                    Dim sQuery As String = "" & _
                        "SELECT icd9.ICD9_CODE, dc.diagnostic_id FROM codes..ICD9CM_to_SNOMED icd9, diagnostic_codes dc " & _
                        "WHERE CONCEPTID =  '" & Replace(CStr(_row.Item("snomed_ct_id")), "'", "''") & "' " & _
                        "AND icd9.ICD9_CODE *= dc.code " & _
                        ""
                    Dim sr As SqlClient.SqlDataReader = melralin.solutions.swdbhelper.dbHelper.ExecuteReader(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
                    Do While sr.Read()
                        If i > 0 Then
                            ' Rows.Add appends at the end of the grid. Because ExtractFromCCDA
                            ' calls this before adding its next entry, the extra rows sit directly
                            ' below their source row.
                            Dim nRow As Row = fgFile.Rows.Add
                            nRow("code") = swglobals.sNullToEmpty(sr.Item("ICD9_CODE"))
                            nRow("diagnostic_id") = swglobals.intNullToEmpty(sr.Item("diagnostic_id"))
                            nRow("description") = _row.Item("description")
                            nRow("status") = _row.Item("status")
                            nRow("start_date") = _row.Item("start_date")
                            nRow("end_date") = _row.Item("end_date")
                            nRow("snomed_ct_id") = _row.Item("snomed_ct_id")
                        Else
                            _row.Item("code") = swglobals.sNullToEmpty(sr.Item("ICD9_CODE"))
                            _row.Item("diagnostic_id") = swglobals.intNullToEmpty(sr.Item("diagnostic_id"))
                        End If
                        i += 1
                    Loop
                    sr.Close()

                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error Getting ICD9 code.")
        End Try
    End Sub

    ''' <summary>
    ''' Adds a diagnostic_codes row for each file row that has an ICD9 code but no local diagnostic
    ''' id, using the CCDA description and status and row_version 1. The new key is written back to
    ''' the row so that merging and saving can use it. Rows still marked "unavailable" got no
    ''' mapping and are skipped. If the first insert fails, the whole loop stops and the message is
    ''' shown.
    ''' </summary>
    Private Sub InsertNewICD9()
        Try
            For Each row As Row In fgFile.Rows
                If row.Index > 0 Then
                    ' These are late-bound Object comparisons with Nothing. A 0 or empty
                    ' diagnostic_id therefore counts as missing, and an empty code counts as
                    ' absent.
                    If row.Item("diagnostic_id") = Nothing And Not row.Item("code") = Nothing And Not row.Item("code") = "unavailable" Then
                        Dim ID As Integer = swglobals.GetKey("diagnostic_codes", "diagnostic_id")
                        Dim sQuery As String = "" & _
                            "INSERT INTO diagnostic_codes(diagnostic_id, description, code, row_version, status)" & _
                            "VALUES (" & ID.ToString & ", '" & Replace(CStr(row.Item("description")), "'", "''") & "', '" & Replace(CStr(row.Item("code")), "'", "''") & "', " & _
                            "" & "1" & ", '" & Replace(CStr(row.Item("status")), "'", "''") & "')" & _
                            ""
                        melralin.solutions.swdbhelper.dbHelper.ExecuteNonQuery(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
                        row.Item("diagnostic_id") = ID
                    End If
                End If 'end has header row check
            Next
        Catch ex As Exception
            MessageBox.Show("Error saving element from CCDA. File might not be a valid CCDA.")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the problem entries from the document in the HL7 v3 namespace. Only sections under
    ''' structuredBody whose code child carries the one fixed code attribute are used. Each entry's
    ''' fields come from act/entryRelationship/observation: description and SNOMED id from value,
    ''' start from effectiveTime/low, optional end from effectiveTime/high, and status from a nested
    ''' observation.
    ''' </summary>
    Private Sub ExtractFromCCDA()
        Try
            Dim list As New ArrayList
            Dim xpath As String
            xpath = "a:ClinicalDocument/a:component/a:structuredBody/a:component/a:section"
            Dim nsmgr As New XmlNamespaceManager(xmlDoc.NameTable)
            nsmgr.AddNamespace("a", "urn:hl7-org:v3")
            Dim nodes As XmlNodeList = xmlDoc.SelectNodes(xpath, nsmgr)
            For Each section As XmlElement In nodes
                ' A section without a code child makes this call fail, and the outer Catch then
                ' ends reading for all remaining sections.
                If section.SelectSingleNode("a:code", nsmgr).Attributes("code").Value = "11450-4" Then
                    For Each xElement As XmlNode In section.ChildNodes
                        ' Name is the qualified name, so this matches only entries written without
                        ' a namespace prefix.
                        If xElement.Name = "entry" Then
                            Try
                                ' The row is added before any field is read. If a required field
                                ' is missing, the inner Catch leaves a partly filled row coded
                                ' "unavailable" in the grid.
                                Dim row As Row = fgFile.Rows.Add
                                ' This marker stays on the row unless GetICD9 finds a mapping.
                                ' Both down buttons and InsertNewICD9 treat it as having no code.
                                fgFile.Item(row.Index, "code") = "unavailable"
                                fgFile.Item(row.Index, "description") = xElement.SelectSingleNode("a:act", nsmgr).SelectSingleNode("a:entryRelationship", nsmgr).SelectSingleNode("a:observation", nsmgr).SelectSingleNode("a:value", nsmgr).Attributes("displayName").Value
                                fgFile.Item(row.Index, "snomed_ct_id") = xElement.SelectSingleNode("a:act", nsmgr).SelectSingleNode("a:entryRelationship", nsmgr).SelectSingleNode("a:observation", nsmgr).SelectSingleNode("a:value", nsmgr).Attributes("code").Value
                                fgFile.Item(row.Index, "start_date") = xElement.SelectSingleNode("a:act", nsmgr).SelectSingleNode("a:entryRelationship", nsmgr).SelectSingleNode("a:observation", nsmgr).SelectSingleNode("a:effectiveTime", nsmgr).SelectSingleNode("a:low", nsmgr).Attributes("value").Value
                                ' The end date is optional. Without a high element the cell stays
                                ' empty.
                                Try
                                    fgFile.Item(row.Index, "end_date") = xElement.SelectSingleNode("a:act", nsmgr).SelectSingleNode("a:entryRelationship", nsmgr).SelectSingleNode("a:observation", nsmgr).SelectSingleNode("a:effectiveTime", nsmgr).SelectSingleNode("a:high", nsmgr).Attributes("value").Value
                                Catch ex As Exception
                                End Try
                                Dim child As XmlNodeList = xElement.SelectSingleNode("a:act", nsmgr).SelectSingleNode("a:entryRelationship", nsmgr).SelectSingleNode("a:observation", nsmgr).ChildNodes
                                ' Each child node is tried as a holder of observation/value.
                                ' Children without one throw and are ignored, and if several
                                ' match, the last displayName wins.
                                For Each gChild As XmlNode In child
                                    Try
                                        fgFile.Item(row.Index, "status") = gChild.SelectSingleNode("a:observation", nsmgr).SelectSingleNode("a:value", nsmgr).Attributes("displayName").Value
                                    Catch ex As Exception

                                    End Try
                                Next
                                ' Called only after every field is filled, because GetICD9 copies
                                ' those fields into any extra rows it adds.
                                GetICD9(fgFile.Rows(row.Index))
                            Catch ex As Exception

                            End Try
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Error reading element from CCDA. File might not be a valid CCDA.")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the reader forward through the first component, structuredBody, component, section and
    ''' code elements and returns that code attribute. It then replaces the caller's reader with a
    ''' fresh one over the given XML, so the next read starts again from the top.
    ''' </summary>
    Private Sub GetCode(ByRef reader As XmlReader, ByRef code As String, ByVal xml As String)
        reader.ReadToFollowing("component")
        reader.ReadToFollowing("structuredBody")
        reader.ReadToFollowing("component")
        reader.ReadToFollowing("section")
        reader.ReadToFollowing("code")
        code = reader.GetAttribute("code")
        reader = XmlReader.Create(New StringReader(xml))
    End Sub

    ''' <summary>
    ''' Walks the reader down to the first value element of the first entry and writes its code and
    ''' displayName into the given row. The reader is not reset, so it must start before that entry.
    ''' </summary>
    Private Sub ReadSnowmed(ByRef reader As XmlReader, ByRef _row As Row)
        reader.ReadToFollowing("component")
        reader.ReadToFollowing("structuredBody")
        reader.ReadToFollowing("component")
        reader.ReadToFollowing("section")
        reader.ReadToFollowing("entry")
        reader.ReadToFollowing("act")
        reader.ReadToFollowing("entryRelationship")
        reader.ReadToFollowing("observation")
        reader.ReadToFollowing("value")
        fgFile.Item(_row.Index, "snomed_ct_id") = reader.GetAttribute("code")
        fgFile.Item(_row.Index, "description") = reader.GetAttribute("displayName")
    End Sub

    ''' <summary>
    ''' Fills fgCurrent with the diagnoses on the patient's most recent visit, ordered by
    ''' sequence_no. _visitId and _caseId are taken from the last row read, and the window title is
    ''' set to the patient's name. When no rows come back, both stay 0, and a later save creates a
    ''' visit.
    ''' </summary>
    Private Sub Populate()
        fgCurrent.Rows.Count = 1
        Dim sQuery As String = "" & _
            "SELECT Patient.first_name, Patient.last_name, diagnostic_codes.description, " & _
            "diagnostic_codes.code, phys_exam_diagnosis.snomed_ct_id, diagnostic_codes.diagnostic_id, " & _
            "visits.visit_id, diagnostic_codes.status, visits.visit_date, phys_exam_diagnosis.sequence_no, " & _
            "cases.case_id FROM patient, visits, phys_exam_diagnosis, diagnostic_codes, cases " & _
            "WHERE  Visits.visit_date  =   (SELECT MAX(c.visit_date) FROM visits c WHERE patient.patient_id = c.patient_id " & _
            "  AND  c.visit_date BETWEEN '1900-01-01 '  AND  '" & (Today + New TimeSpan(24, 0, 0)).ToString("u").Substring(0, 10) & "' ) " & _
            "AND patient.patient_id = visits.patient_id AND phys_exam_diagnosis.visit_id = visits.visit_id " & _
            "AND phys_exam_diagnosis.diagnostic_id = diagnostic_codes.diagnostic_id AND patient.patient_id = " & swglobals.gnCurrentPatientId.ToString & " " & _
            "AND cases.patient_id = patient.patient_id AND cases.case_id = visits.case_id " & _
            "GROUP BY Patient.first_name, Patient.last_name, diagnostic_codes.description," & _
            "diagnostic_codes.code, phys_exam_diagnosis.snomed_ct_id, diagnostic_codes.diagnostic_id, " & _
            "visits.visit_id, diagnostic_codes.status, visits.visit_date, phys_exam_diagnosis.sequence_no, " & _
            "cases.case_id ORDER BY phys_exam_diagnosis.sequence_no " & _
            ""
        Dim sr As SqlClient.SqlDataReader = melralin.solutions.swdbhelper.dbHelper.ExecuteReader(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
        Do While sr.Read()
            Dim row As Row = fgCurrent.Rows.Add
            fgCurrent.Item(row.Index, "visit_id") = swglobals.intNullToEmpty(sr.Item("visit_id"))
            fgCurrent.Item(row.Index, "diagnostic_id") = swglobals.intNullToEmpty(sr.Item("diagnostic_id"))
            fgCurrent.Item(row.Index, "code") = swglobals.sNullToEmpty(sr.Item("code"))
            fgCurrent.Item(row.Index, "description") = swglobals.sNullToEmpty(sr.Item("description"))
            fgCurrent.Item(row.Index, "snomed_ct_id") = swglobals.bigintNullToEmpty(sr.Item("snomed_ct_id"))
            fgCurrent.Item(row.Index, "status") = swglobals.sNullToEmpty(sr.Item("status"))
            fgCurrent.Item(row.Index, "start_date") = swglobals.dtNullToEmpty(sr.Item("visit_date"))
            _visitId = swglobals.intNullToEmpty(sr.Item("visit_id"))
            _caseId = swglobals.intNullToEmpty(sr.Item("case_id"))
            Me.Text = swglobals.sNullToEmpty(sr.Item("first_name")) & " " & swglobals.sNullToEmpty(sr.Item("last_name")) & " Diagnostics"
        Loop
        sr.Close()

        ' With no current diagnoses, the case falls back to the patient's highest case_id.
        ' CreateNewVisit needs this value.
        If _caseId = Nothing Then
            sQuery = "SELECT c.case_id FROM cases c " & _
            " where patient_id =" & swglobals.gnCurrentPatientId.ToString & " order by case_id desc"
            sr = melralin.solutions.swdbhelper.dbHelper.ExecuteReader(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
            If sr.Read Then
                _caseId = swglobals.intNullToEmpty(sr.Item("case_id"))
            End If
            sr.Close()
        End If
        GetProviderId()
    End Sub
    Private _providerId As Integer
    ''' <summary>
    ''' Finds the provider for the transition-of-care row in three steps. First it takes the
    ''' provider on the case of the patient's highest visit_id. Failing that, it uses the case with
    ''' the highest case_id. If both give 0, it uses 1.
    ''' </summary>
    Private Sub GetProviderId()
        Dim sQuery As String
        'attempts to get provider id from max visit
        sQuery = "" & _
            "SELECT c.provider_id FROM visits v, cases c WHERE v.case_id=c.case_id and v.visit_id=(select max(visit_id) from visits where patient_id=" & swglobals.gnCurrentPatientId.ToString & ")"
        Dim sr As SqlClient.SqlDataReader = melralin.solutions.swdbhelper.dbHelper.ExecuteReader(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
        Do While sr.Read
            _providerId = swglobals.intNullToEmpty(sr.Item("provider_id"))
        Loop
        sr.Close()
        If _providerId = Nothing Then
            sQuery = "SELECT c.provider_id FROM cases c " & _
            " where patient_id =" & swglobals.gnCurrentPatientId.ToString & " order by case_id desc"
            sr = melralin.solutions.swdbhelper.dbHelper.ExecuteReader(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
            If sr.Read Then
                _providerId = swglobals.intNullToEmpty(sr.Item("provider_id"))
            End If
            sr.Close()
        End If
        If _providerId = Nothing Then
            _providerId = 1
        End If
    End Sub
    Private _visitId As Integer
    Private _caseId As Integer
    ''' <summary>
    ''' Moves the selected current diagnosis into the merged grid. It refuses the move if fgNew
    ''' already holds the same diagnostic_id and visit_id pair, if the code is missing, or if the
    ''' row is already hidden. Populate sets no end_date on current rows, so that copied cell is
    ''' empty.
    ''' </summary>
    Private Sub btnCurrentDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCurrentDown.Click
        If fgCurrent.Row > 0 Then
            For Each row As Row In fgNew.Rows
                If row.Index > 0 Then
                    If fgCurrent.Item(fgCurrent.Row, "diagnostic_id") = row.Item("diagnostic_id") And _
                         fgCurrent.Item(fgCurrent.Row, "visit_id") = row.Item("visit_id") Then
                        MessageBox.Show("Duplicate Problem. Information already in visit.")
                        Exit Sub
                    End If
                End If
            Next
            ' Current rows take their code from diagnostic_codes, so this rejects only rows whose
            ' stored code is empty or equals the marker.
            If fgCurrent.Item(fgCurrent.Row, "code") = "unavailable" Or fgCurrent.Item(fgCurrent.Row, "code") = Nothing Then
                MessageBox.Show("Codes are unavailable for the current selection.")
                Exit Sub
            Else
                If fgCurrent.Rows(fgCurrent.Row).Visible Then
                    Dim row As Row = fgNew.Rows.Add
                    fgNew.Item(row.Index, "diagnostic_id") = fgCurrent.Item(fgCurrent.Row, "diagnostic_id")
                    fgNew.Item(row.Index, "visit_id") = fgCurrent.Item(fgCurrent.Row, "visit_id")
                    fgNew.Item(row.Index, "code") = fgCurrent.Item(fgCurrent.Row, "code")
                    fgNew.Item(row.Index, "snomed_ct_id") = fgCurrent.Item(fgCurrent.Row, "snomed_ct_id")
                    fgNew.Item(row.Index, "start_date") = fgCurrent.Item(fgCurrent.Row, "start_date")
                    fgNew.Item(row.Index, "end_date") = fgCurrent.Item(fgCurrent.Row, "end_date")
                    fgNew.Item(row.Index, "description") = fgCurrent.Item(fgCurrent.Row, "description")
                    fgNew.Item(row.Index, "status") = fgCurrent.Item(fgCurrent.Row, "status")
                    ' The source row is hidden rather than removed. btnUp makes it visible again,
                    ' and RemoveDiagnostic treats hidden current rows as kept and visible ones as
                    ' resolved unless the merged list holds their diagnostic.
                    fgCurrent.Rows(fgCurrent.Row).Visible = False
                Else
                    MessageBox.Show("Select new column.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the selected merged row to the grid it came from, chosen by the "ccda" flag, and
    ''' removes it from fgNew. If no hidden matching row is found, the merged row stays where it is.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If fgNew.Row > 0 Then
            If fgNew.Item(fgNew.Row, "ccda") = "Y" Then
                For Each row As Row In fgFile.Rows
                    If row.Index > 0 Then
                        ' File rows are matched by SNOMED id and code. When several rows share one
                        ' id, only a hidden row with the same code is made visible.
                        If fgNew.Item(fgNew.Row, "snomed_ct_id") = row.Item("snomed_ct_id") And fgNew.Item(fgNew.Row, "code") = row.Item("code") And Not row.Visible Then
                            row.Visible = True
                            fgNew.Rows.Remove(fgNew.Row)
                            Exit For
                        End If
                    End If
                Next
            Else
                ' Current rows are matched on diagnostic_id alone, and the first match is made
                ' visible.
                For Each row As Row In fgCurrent.Rows
                    If row.Index > 0 Then
                        If fgNew.Item(fgNew.Row, "diagnostic_id") = row.Item("diagnostic_id") Then
                            row.Visible = True
                            fgNew.Rows.Remove(fgNew.Row)
                            Exit For
                        End If
                    End If
                Next
            End If
        Else
            MessageBox.Show("Select a row efore proceeding.")
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected file row into the merged grid and flags it "ccda" = "Y". That flag is how
    ''' btnUp and SaveFromCCDA recognise rows that came from the document.
    ''' </summary>
    Private Sub btnFileDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileDown.Click
        If fgFile.Row > 0 Then
            For Each row As Row In fgNew.Rows
                If row.Index > 0 Then
                    ' File rows carry no visit_id, so this pair matches only a merged row that
                    ' also lacks one, meaning another file row with the same diagnostic. A moved
                    ' current row, which has a visit id, does not match.
                    If fgFile.Item(fgFile.Row, "diagnostic_id") = row.Item("diagnostic_id") And _
                        fgFile.Item(fgFile.Row, "visit_id") = row.Item("visit_id") Then
                        MessageBox.Show("Duplicate Problem. Information already in visit.")
                        Exit Sub
                    End If
                End If
            Next
            If fgFile.Item(fgFile.Row, "code") = "unavailable" Or fgFile.Item(fgFile.Row, "code") = Nothing Then
                MessageBox.Show("Codes are unavailable for the current selection.")
                Exit Sub
            Else
                If fgFile.Rows(fgFile.Row).Visible Then
                    Dim row As Row = fgNew.Rows.Add
                    fgNew.Item(row.Index, "diagnostic_id") = fgFile.Item(fgFile.Row, "diagnostic_id")
                    fgNew.Item(row.Index, "code") = fgFile.Item(fgFile.Row, "code")
                    fgNew.Item(row.Index, "snomed_ct_id") = fgFile.Item(fgFile.Row, "snomed_ct_id")
                    fgNew.Item(row.Index, "start_date") = fgFile.Item(fgFile.Row, "start_date")
                    fgNew.Item(row.Index, "end_date") = fgFile.Item(fgFile.Row, "end_date")
                    fgNew.Item(row.Index, "description") = fgFile.Item(fgFile.Row, "description")
                    fgNew.Item(row.Index, "status") = fgFile.Item(fgFile.Row, "status")
                    fgNew.Item(row.Index, "ccda") = "Y"
                    fgFile.Rows(fgFile.Row).Visible = False
                Else
                    MessageBox.Show("Select new column.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates a visit when none was found. It then links every merged file row to _visitId,
    ''' numbering sequence_no from 1 over file rows only. Merged current rows are not re-inserted;
    ''' only their update_dt is refreshed.
    ''' </summary>
    Private Sub SaveFromCCDA()
        Dim i As Integer = 1
        If _visitId = Nothing Then
            CreateNewVisit()
        End If
        For Each row As Row In fgNew.Rows
            If row.Index > 0 Then
                If fgNew.Item(row.Index, "ccda") = "Y" Then
                    ' The IF NOT EXISTS guard skips the insert when the visit already has this
                    ' diagnostic. The audit entry and the sequence counter still advance.
                    Dim sQuery As String = "" & _
                        "IF NOT EXISTS(SELECT * FROM phys_exam_diagnosis WHERE visit_id = " & _visitId.ToString & " AND diagnostic_id = " & row.Item("diagnostic_id").ToString & ")" & _
                        "INSERT INTO phys_exam_diagnosis (visit_id, diagnostic_id, sequence_no, snomed_ct_id, onset_dt, row_version, create_dt, update_dt) " & _
                        "VALUES(" & _visitId.ToString & ", " & row.Item("diagnostic_id").ToString & ", " & i.ToString & ", " & SnomedIdLiteral(row.Item("snomed_ct_id")) & ", " & ConvertToDate(row.Item("start_date").ToString) & ", 1, dbo.offsetdate(" & swglobals.gTimeOffset.ToString & "), dbo.offsetdate(" & swglobals.gTimeOffset.ToString & "));"
                    melralin.solutions.swdbhelper.dbHelper.ExecuteNonQuery(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
                    'Beg Audit Insert
                    swglobals.AuditInsert(MyBase.ZScreenId, _
                                          swglobals.gnCurrentPatientId, _
                                          swglobals.gnCurrentCaseId, _
                                          _visitId, _
                                          "", _
                                          row.Item("diagnostic_id").ToString & " - " & row.Item("description").ToString, _
                                          "phys_exam_diagnosis", _
                                          "Adding Diagnostic", _
                                          "C")
                    'End Audit Insert
                    i += 1
                Else
                    If row.Index > 0 Then
                        ' Current rows keep the visit_id they were loaded with, so this touches
                        ' their original visit rather than _visitId.
                        Dim sQuery As String = "" & _
                            "UPDATE phys_exam_diagnosis SET update_dt = (dbo.offsetdate(" & swglobals.gTimeOffset.ToString & ")) WHERE diagnostic_id = " & _
                            row.Item("diagnostic_id").ToString & " AND visit_id = " & row.Item("visit_id").ToString & ""
                        melralin.solutions.swdbhelper.dbHelper.ExecuteNonQuery(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)

                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parses the trimmed text as a Long in the invariant culture and returns its digits. For
    ''' example, " 123 " gives "123" and "+7" gives "7". Empty or non-numeric text throws, and
    ''' nothing in the save path catches it, so rows already written stay written.
    ''' </summary>
    Private Function SnomedIdLiteral(ByVal value As Object) As String
        Return Long.Parse(CStr(value).Trim(), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Inserts a visit for the current patient under _caseId, dated with the local date part of Now
    ''' and using the fixed visit type, and stores the new key in _visitId. If the patient has no
    ''' case, _caseId is 0 and that is what gets inserted.
    ''' </summary>
    Private Sub CreateNewVisit()
        _visitId = swglobals.GetKey("visits", "visit_id")
        Dim sDate As String = Now.ToString("u").Substring(0, 10)
        Dim sQuery As String = "" & _
        "INSERT INTO visits (patient_id, case_id, visit_id, visit_date, visit_type_id, create_dt) " & _
        "VALUES(" & swglobals.gnCurrentPatientId.ToString & ", " & _caseId.ToString & ", " & _visitId.ToString & ", " & _
        "'" & sDate & "', " & "" & "-5" & ", dbo.offsetdate(" & swglobals.gTimeOffset.ToString & "))"
        melralin.solutions.swdbhelper.dbHelper.ExecuteNonQuery(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
        'Beg Audit Insert
        swglobals.AuditInsert(MyBase.ZScreenId, _
                              swglobals.gnCurrentPatientId, _
                              _caseId, _
                              _visitId, _
                              "Create Visit - Recon", _
                              Today.ToShortDateString, _
                              "visits", _
                              "", _
                              "C")
        'End Audit Insert
    End Sub

    ''' <summary>
    ''' For each visible current row whose diagnostic is not in fgNew, it deletes that diagnostic
    ''' from every visit of the patient. It then inserts a Resolved status row under _visitId, using
    ''' the row's SNOMED id and its visit date as onset.
    ''' </summary>
    Private Sub RemoveDiagnostic()
        Dim i As Integer = 1
        For Each row As Row In fgCurrent.Rows
            If row.Index > 0 Then
                ' A row is kept if it is hidden, or if it is still visible but a file row carrying
                ' the same diagnostic_id was merged.
                If row.Visible And Not InMergedList(row.Item("diagnostic_id")) Then
                    Dim sQuery As String = "" & _
                        "DELETE FROM phys_exam_diagnosis WHERE diagnostic_id = " & row.Item("diagnostic_id").ToString & _
                        " AND visit_id IN (SELECT visit_id FROM visits WHERE patient_id = " & swglobals.gnCurrentPatientId.ToString & "); " & _
                        "INSERT INTO phys_exam_diagnosis_status (visit_id, diagnostic_id, snomed_ct_id, onset_dt, row_version, status) " & _
                        "VALUES(" & _visitId.ToString & ", " & row.Item("diagnostic_id").ToString & ", " & row.Item("snomed_ct_id").ToString & ", " & _
                        "'" & row.Item("start_date").ToString & "'," & " 1, " & "'" & "Resolved" & "')"
                    melralin.solutions.swdbhelper.dbHelper.ExecuteNonQuery(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
                    'Beg Audit Insert
                    swglobals.AuditInsert(MyBase.ZScreenId, _
                                          swglobals.gnCurrentPatientId, _
                                          swglobals.gnCurrentCaseId, _
                                          _visitId, _
                                          row.Item("diagnostic_id").ToString & " - " & row.Item("description").ToString, _
                                          "", _
                                          "phys_exam_diagnosis", _
                                          "Removing Diagnostic", _
                                          "D")
                    'End Audit Insert
                    i += 1
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Scans fgNew past the header and returns True on the first row with an equal diagnostic_id.
    ''' An empty merged grid gives False.
    ''' </summary>
    Private Function InMergedList(ByVal diagnosticId As Object) As Boolean
        For Each r As Row In fgNew.Rows
            If r.Index > 0 Then
                If r.Item("diagnostic_id") = diagnosticId Then Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Tells FormClosing whether a save already recorded the transition of care, so that exactly
    ''' one row is written per session.
    ''' </summary>
    Private bSaveCompleted As Boolean
    Public Overrides Function SaveComplete() As Boolean
        SaveFromCCDA()
        ' Every fgCurrent row still visible whose diagnostic is not in the merged list is deleted
        ' from all of this patient's visits and recorded as Resolved. This must run after
        ' SaveFromCCDA, which may create the visit whose id the status rows use.
        RemoveDiagnostic()
        ClinicalDecision()
        InsertTransitionOfCare(True)
        ' Must be set before Me.Close, because Close raises FormClosing, which would otherwise add
        ' a second, Not Performed row.
        bSaveCompleted = True
        Me.Close()
        Return True
    End Function

    ''' <summary>
    ''' Any close that does not come from SaveComplete records the reconciliation as Not Performed.
    ''' </summary>
    Private Sub MergeProblemsCCDA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not bSaveCompleted Then
            InsertTransitionOfCare(False)
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Runs the clinical decision checks for the current patient. If any results come back, it
    ''' shows them in a non-modal viewer centred in the tab.
    ''' </summary>
    Private Sub ClinicalDecision()
        Dim dummy As New ArrayList
        dummy = swglobals.RunClinicalDecisions(swglobals.gnCurrentPatientId)
        If dummy.Count > 0 Then
            Dim myForm As New swClinicalDecisions.ClinicalDecisionsViewer(dummy)
            swglobals.CenterWindowInTab(CType(myForm, Windows.Forms.Form))
            myForm.Show()
        End If
    End Sub
    ''' <summary>
    ''' Turns a compact yyyyMMddHHmmss timestamp into a quoted SQL literal by picking characters by
    ''' position. Missing hour, minute or second become "00", and characters after the fourteenth,
    ''' such as a zone offset, are ignored. An eight-digit input gives 'yyyy-MM-dd 00:00:00AM'.
    ''' </summary>
    Private Function ConvertToDate(ByVal dt As String) As String
        Dim index As Integer = 0
        Dim year As String = ""
        Dim month As String = ""
        Dim day As String = ""
        Dim hh As String = ""
        Dim mm As String = ""
        Dim ss As String = ""
        ' Quotes are stripped first so that the returned literal cannot end early.
        dt = Replace(dt, "'", "")
        For Each c As String In dt
            If index = 0 Then year += c
            If index = 1 Then year += c
            If index = 2 Then year += c
            If index = 3 Then year += c
            If index = 4 Then month += c
            If index = 5 Then month += c
            If index = 6 Then day += c
            If index = 7 Then day += c
            If index = 8 Then hh += c
            If index = 9 Then hh += c
            If index = 10 Then mm += c
            If index = 11 Then mm += c
            If index = 12 Then ss += c
            If index = 13 Then ss += c
            index += 1
        Next
        If hh = "" Then
            hh = "00"
        End If
        If mm = "" Then
            mm = "00"
        End If
        If ss = "" Then
            ss = "00"
        End If
        Dim mer As String = "AM"
        ' The hour keeps its 24-hour digits. Hours 12 to 23 get PM appended, so hour 14 ends as
        ' 14:mm:ssPM, and hours 00 to 11 get AM.
        If Convert.ToInt32(hh) > 11 Then mer = "PM"
        Dim message As String = "'" & year & "-" & month & "-" & day & " " & hh & ":" & mm & ":" & ss & mer & "'"
        Return message
    End Function

    ''' <summary>
    ''' Writes one patient_transition_of_care row with a new key, the fixed transition type text,
    ''' _providerId, Performed or Not Performed, null electronic and completeness flags, and
    ''' offset-adjusted timestamps. It is called from SaveComplete with True and from FormClosing
    ''' with False.
    ''' </summary>
    Private Sub InsertTransitionOfCare(ByVal bPerformed As Boolean)
        Dim sQuery As String = ""
        Dim sStatus As String = "Performed"
        If bPerformed = False Then
            sStatus = "Not Performed"
        End If

        sQuery = "insert into patient_transition_of_care (patient_id, transition_id, transition_type, provider_id, transition_status, sent_electronic, all_info_present, transition_dt, create_dt) values "
        sQuery &= " (" & CStr(swglobals.gnCurrentPatientId) & ", " & swglobals.GetKey("patient_transition_of_care", "transition_id").ToString & ", '" & "Medication Reconciliation" & "', " & CStr(_providerId) & ", '" & sStatus & "', " & "null" & " , " & "null" & ", dbo.offsetdate(" & swglobals.gTimeOffset.ToString & "), dbo.offsetdate(" & swglobals.gTimeOffset.ToString & "))"

        melralin.solutions.swdbhelper.dbHelper.ExecuteNonQuery(melralin.solutions.globals.swglobals.gDBConnection1, CommandType.Text, sQuery)
    End Sub
End Class
