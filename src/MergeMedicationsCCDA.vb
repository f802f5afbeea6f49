Imports melralin.solutions.globals
Imports melralin.solutions.swdbhelper
Imports melralin.solutions.swClinicalDecisions
Imports C1.Win.C1FlexGrid
Imports System.Xml
Imports System.Web.HttpUtility

Public Class MergeMedicationsCCDA
    Inherits swfrmStandardSave.swfrmStandardSave

    ''' <summary>
    ''' Raw CCDA text handed to the constructor; it is parsed once into xmlDoc and not read again.
    ''' </summary>
    Dim _xml As String = ""
    ''' <summary>
    ''' Shared by ExtractFromCCDA, which walks it by namespaced XPath, and GetByReferenceId, which
    ''' scans every "content" element in it to resolve text references.
    ''' </summary>
    Private xmlDoc As XmlDocument = New XmlDocument()
    ''' <summary>
    ''' Filled by GetProviderId at the end of Populate and written into every transition-of-care
    ''' row; it is never left at 0 because 1 is the last fallback.
    ''' </summary>
    Private _providerId As Integer
    ''' <summary>
    ''' Set only after the whole save path has run; FormClosing reads it to decide whether a "Not
    ''' Performed" transition must still be recorded.
    ''' </summary>
    Private bSaveCompleted As Boolean
    ''' <summary>
    ''' Raised only by SaveMedication's catch and cleared at the start of each SaveComplete, so a
    ''' failed attempt can be retried.
    ''' </summary>
    Private bSaveFailed As Boolean

#Region "Base Events"

    ''' <summary>
    ''' Grids are emptied before parsing, then fgFile is filled from the CCDA and fgCurrent from the
    ''' database. LoadXml throws on text that is not well-formed XML, and nothing here catches it,
    ''' so construction fails in that case.
    ''' </summary>
    Public Sub New(ByVal xml As String)
        InitializeComponent()
        _xml = xml

        ' Count 1 keeps only the header row at index 0, which is why every loop and button handler
        ' in this form skips index 0.
        fgCurrent.Rows.Count = 1
        fgFile.Rows.Count = 1
        fgNew.Rows.Count = 1

        bManualSave = True
        xmlDoc.LoadXml(_xml)
        ExtractFromCCDA()
        Populate()
    End Sub

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean
        Me.ZTableName = "xxx"
    End Function

    ''' <summary>
    ''' Order matters: new and kept medications are written first, and on failure nothing is
    ''' deactivated and no transition is logged. Only then are untouched current medications set
    ''' inactive and clinical rules run on the reconciled list. bSaveCompleted is set before Close
    ''' so FormClosing does not log a second, "Not Performed" row.
    ''' </summary>
    Public Overrides Function SaveComplete() As Boolean
        bSaveFailed = False
        SaveMedication()
        ' Returning False leaves the form open with the grids as they are.
        If bSaveFailed Then Return False
        RemoveMedication()
        ClinicalDecision()
        InsertTransitionOfCare(True)
        bSaveCompleted = True
        Me.Close()
        Return True
    End Function

    ''' <summary>
    ''' Any close that did not come through a completed save, including closing after a failed save,
    ''' records the reconciliation as "Not Performed".
    ''' </summary>
    Private Sub MergeMedicationsCCDA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not bSaveCompleted Then InsertTransitionOfCare(False)
    End Sub

#End Region

    ''' <summary>
    ''' Copies the selected database medication into the merged list and hides it rather than
    ''' deleting it, so btnUp can restore it. No "ccda" flag is set, so SaveMedication only touches
    ''' its update_dt. Rows left visible in fgCurrent are the ones RemoveMedication deactivates.
    ''' </summary>
    Private Sub btnCurrentDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCurrentDown.Click
        ' Row 0 is the header and -1 means no selection; both are ignored without a message.
        If fgCurrent.Row > 0 Then
            ' A hidden row has already been moved down, so moving it again would create a
            ' duplicate in fgNew.
            If fgCurrent.Rows(fgCurrent.Row).Visible Then
                Dim row As Row = fgNew.Rows.Add()
                fgNew(row.Index, "medication_id") = fgCurrent(fgCurrent.Row, "medication_id")
                fgNew(row.Index, "medication") = fgCurrent(fgCurrent.Row, "medication")
                fgNew(row.Index, "effective_dt") = fgCurrent(fgCurrent.Row, "effective_dt")
                fgNew(row.Index, "route") = fgCurrent(fgCurrent.Row, "route")
                fgNew(row.Index, "form") = ""
                fgNew(row.Index, "patient_notes") = ""

                fgNew.AutoSizeRow(row.Index)

                fgCurrent.Rows(fgCurrent.Row).Visible = False
            Else
                Dim msg As String = "Select new column."
                MessageBox.Show(msg)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Undoes a move. Rows flagged "Y" came from the file and are matched back by their multi-line
    ''' medication text, while the others are matched by medication_id. Only the first match in grid
    ''' order is made visible. For example, with two identical file rows where the first is still
    ''' visible, that visible row is the one that matches, and the hidden one stays hidden while the
    ''' fgNew row is removed. If nothing matches, the fgNew row stays.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If fgNew.Row > 0 Then
            If fgNew(fgNew.Row, "ccda") = "Y" Then
                For Each row As Row In fgFile.Rows
                    If row.Index > 0 Then
                        If fgNew(fgNew.Row, "medication") = row("medication") Then
                            row.Visible = True
                            ' Removing from fgNew is safe inside this loop because the loop
                            ' iterates fgFile and exits immediately afterwards.
                            fgNew.Rows.Remove(fgNew.Row)
                            Exit For
                        End If
                    End If
                Next
            Else
                For Each row As Row In fgCurrent.Rows
                    If row.Index > 0 Then
                        If fgNew(fgNew.Row, "medication_id") = row("medication_id") Then
                            row.Visible = True
                            fgNew.Rows.Remove(fgNew.Row)
                            Exit For
                        End If
                    End If
                Next
            End If
        Else
            Dim msg As String = "Select a row efore proceeding."
            MessageBox.Show(msg)
        End If
    End Sub

    ''' <summary>
    ''' Copies every extracted field and marks the row "Y", which later makes SaveMedication insert
    ''' it as a new medication. The source row is hidden so it cannot be added twice.
    ''' </summary>
    Private Sub btnFileDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileDown.Click
        If fgFile.Row > 0 Then
            If fgFile.Rows(fgFile.Row).Visible Then
                Dim row As Row = fgNew.Rows.Add()
                fgNew(row.Index, "medication") = fgFile(fgFile.Row, "medication")
                fgNew(row.Index, "medication_id") = fgFile(fgFile.Row, "medication_id")
                fgNew(row.Index, "description") = fgFile(fgFile.Row, "description")
                fgNew(row.Index, "status") = fgFile(fgFile.Row, "status")
                fgNew(row.Index, "rxnorm") = fgFile(fgFile.Row, "rxnorm")
                fgNew(row.Index, "strength_value") = fgFile(fgFile.Row, "strength_value")
                fgNew(row.Index, "strength_unit") = fgFile(fgFile.Row, "strength_unit")
                fgNew(row.Index, "effective_dt") = fgFile(fgFile.Row, "effective_dt")
                fgNew(row.Index, "end_date") = fgFile(fgFile.Row, "end_date")
                fgNew(row.Index, "ccda") = "Y"
                fgNew(row.Index, "route") = fgFile(fgFile.Row, "route")
                fgNew(row.Index, "form") = fgFile(fgFile.Row, "form")
                fgNew(row.Index, "patient_notes") = fgFile(fgFile.Row, "patient_notes")

                fgNew.AutoSizeRow(row.Index)

                fgFile.Rows(fgFile.Row).Visible = False
            Else
                Dim msg As String = "Select new column."
                MessageBox.Show(msg)
            End If
        End If
    End Sub

#Region "Database Population"

    ''' <summary>
    ''' Loads all of the current patient's medications except the "No Known Medications" marker.
    ''' Each row shows the name, the strength value and unit, and the RxNorm code on three lines,
    ''' the same shape ExtractFromCCDA builds for the file rows. For example, name N, strength 5 mg
    ''' and code C display as "N", "5 mg", "RxNorm: C".
    ''' </summary>
    Private Sub Populate()
        fgCurrent.Rows.Count = 1
        Dim row As Row
        Dim rxn As String = ""
        Dim qryString As String = "SELECT medications_id, medication, rxnorm_id, strength_value, strength_unit, effective_dt, status, route, frequency FROM patient_medications where patient_id = " & _
            gnCurrentPatientId.ToString & " "
        Dim oReader As SqlClient.SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, qryString)
        While oReader.Read
            If sNullToEmpty(oReader("medication")) <> "No Known Medications" Then
                ' In VB a string compared with Nothing is compared with "", so an empty code drops
                ' the "RxNorm: " label and leaves the third line blank.
                If sNullToEmpty(oReader("rxnorm_id")) = Nothing Then
                    rxn = ""
                Else
                    rxn = "RxNorm: "
                End If

                row = fgCurrent.Rows.Add()
                ' This id is what btnUp matches on and what the UPDATE statements in
                ' SaveMedication and RemoveMedication target.
                fgCurrent(row.Index, "medication_id") = intNullToEmpty(oReader("medications_id"))
                fgCurrent(row.Index, "medication") = sNullToEmpty(oReader("medication")) & vbCrLf & sNullToEmpty(oReader("strength_value")).ToString() & " " & sNullToEmpty(oReader("strength_unit")).ToString() & vbCrLf & rxn & sNullToEmpty(oReader("rxnorm_id")).ToString()
                fgCurrent(row.Index, "effective_dt") = dtNullToEmpty(oReader("effective_dt"))
                fgCurrent(row.Index, "route") = sNullToEmpty(oReader("route"))
                fgCurrent(row.Index, "status") = sNullToEmpty(oReader("status"))
                fgCurrent(row.Index, "frequency") = sNullToEmpty(oReader("frequency"))

                fgCurrent.AutoSizeRow(row.Index)
            End If

        End While
        ' The reader is closed before GetProviderId opens its own readers.
        oReader.Close()

        GetProviderId()
    End Sub

    ''' <summary>
    ''' Picks a provider in three tiers: the case provider of the patient's highest visit_id, then
    ''' the provider of the patient's highest case_id, then 1. The result is used only for the
    ''' transition-of-care rows.
    ''' </summary>
    Private Sub GetProviderId()
        Dim sql As String = String.Format("SELECT c.provider_id FROM visits v, cases c WHERE v.case_id=c.case_id and v.visit_id=(select max(visit_id) from visits where patient_id={0})", _
                                          gnCurrentPatientId.ToString)
        Dim dr As SqlClient.SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sql)
        While dr.Read()
            _providerId = intNullToEmpty(dr("provider_id"))
        End While
        dr.Close()

        ' For an Integer, "= Nothing" means "= 0", so a found provider_id of 0 also falls through
        ' to the next lookup.
        If _providerId = Nothing Then
            sql = String.Format("SELECT c.provider_id FROM cases c  where patient_id ={0} order by case_id desc", _
                                          gnCurrentPatientId.ToString)
            dr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sql)
            ' Only the first row is read, which is the highest case_id because of the descending
            ' order.
            If dr.Read() Then
                _providerId = intNullToEmpty(dr("provider_id"))
            End If
            dr.Close()
        End If

        If _providerId = Nothing Then
            _providerId = 1
        End If
    End Sub

#End Region

#Region "Database Save"

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, for example Children's
    ''' becomes Children''s. Nothing and DBNull become an empty string.
    ''' </summary>
    Private Function EscapeSql(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return value.ToString().Replace("'", "''")
    End Function

    ''' <summary>
    ''' Walks the merged list. Rows flagged "Y" are inserted under a new key from GetKey, and all
    ''' other rows, which came from fgCurrent, only get update_dt refreshed. One Try covers the
    ''' whole loop, so an error on one row stops the remaining rows, leaves earlier inserts in
    ''' place, and sets bSaveFailed.
    ''' </summary>
    Private Sub SaveMedication()
        Try
            For Each row As Row In fgNew.Rows
                If row.Index > 0 Then
                    If fgNew(row.Index, "ccda") = "Y" Then
                        Dim effectiveDt As String = ""
                        ' An empty or unset date is written as the bare SQL literal NULL. The grid
                        ' cell itself is also overwritten.
                        If row("effective_dt") = Nothing Then
                            row("effective_dt") = "NULL"
                            effectiveDt = "NULL"
                        Else
                            ' The quotes added here are stripped again inside ConvertToDate, which
                            ' returns its own quoted literal.
                            row("effective_dt") = "'" + row("effective_dt") + "'"
                            effectiveDt = ConvertToDate(row("effective_dt").ToString)
                        End If

                        Dim closedDt As String = ""
                        If row("end_date") = Nothing Then
                            row("end_date") = "NULL"
                            closedDt = "NULL"
                        Else
                            row("end_date") = "'" + row("end_date") + "'"
                            closedDt = ConvertToDate(row("end_date").ToString)
                        End If

                        ' Only the CCDA status "completed" is mapped, to "InActive"; every other
                        ' status code is stored as it came from the file.
                        If row("status") = "completed" Then
                            row("status") = "InActive"
                        End If

                        Dim newMedId As Integer = GetKey("patient_medications", "medications_id")
                        ' The medication column receives the plain description, not the multi-line
                        ' display text, and patient_notes fills both the patient_notes and
                        ' frequency columns.
                        Dim sql As String = "INSERT INTO patient_medications (medications_id, medication, rxnorm_id, patient_id, status, strength_value, strength_unit, effective_dt, closed_dt, route, form, patient_notes, frequency, create_dt, update_dt) VALUES(" & _
                            newMedId.ToString & ", '" & EscapeSql(row("description")) & "', '" & EscapeSql(row("rxnorm")) & "', " & gnCurrentPatientId.ToString & ", '" & EscapeSql(row("status")) & "', '" & _
                            EscapeSql(row("strength_value")) & "', '" & EscapeSql(row("strength_unit")) & "', " & effectiveDt & ", " & closedDt & ", '" & EscapeSql(row("route")) & _
                            "', '" & EscapeSql(row("form")) & "', '" & EscapeSql(row("patient_notes")) & "', '" & EscapeSql(row("patient_notes")) & "', dbo.offsetdate(" & gTimeOffset.ToString & "), dbo.offsetdate(" & gTimeOffset.ToString & "))"

                        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sql)
                        ' The audit records the new key together with the multi-line display text
                        ' of the row.
                        AuditInsert(Me.ZScreenId, gnCurrentPatientId, 0, 0, "", newMedId.ToString & " - " & row("medication").ToString, "patient_medications", "Adding Medication", "C")
                    ElseIf row.Index > 0 Then
                        Dim sql2 As String = "UPDATE patient_medications SET update_dt = (dbo.offsetdate(" & gTimeOffset.ToString & ")) WHERE medications_id = " & row("medication_id").ToString
                        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sql2)
                    End If
                End If
            Next
        Catch ex As Exception
            bSaveFailed = True
            MessageBox.Show("Error saving element from CCDA. File might not be a valid CCDA.")
        End Try
    End Sub

    ''' <summary>
    ''' Every fgCurrent row still visible is one the user did not carry into the merged list. It is
    ''' set to "InActive" rather than deleted and audited as a removal. For example, with three
    ''' current medications and one moved down, two are deactivated.
    ''' </summary>
    Private Sub RemoveMedication()
        For Each row As Row In fgCurrent.Rows
            If row.Index > 0 Then
                If row.Visible Then
                    Dim sql As String = "UPDATE patient_medications SET status = 'InActive', update_dt = (dbo.offsetdate(" & gTimeOffset.ToString & ")) WHERE medications_id = " & row("medication_id").ToString & " "
                    dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sql)
                    AuditInsert(Me.ZScreenId, gnCurrentPatientId, 0, 0, row("medication_id").ToString & " - " & row("medication").ToString, "", "patient_medications", "Removing Medication", "D")
                End If
            End If
        Next
    End Sub

#End Region

#Region "CCDA Functions"

    ''' <summary>
    ''' Binds the prefix "a" to the HL7 v3 namespace because XPath cannot match default-namespace
    ''' elements without a prefix. It takes only sections whose first templateId root equals the
    ''' fixed value, and each substanceAdministration under their entries becomes one fgFile row.
    ''' Optional fields each have their own Try, so a missing element blanks only that field. Errors
    ''' outside those Try blocks reach the outer catch, which ends extraction and keeps the rows
    ''' added so far.
    ''' </summary>
    Private Sub ExtractFromCCDA()

        Dim row As Row
        Try
            Dim xpath As String = "a:ClinicalDocument/a:component/a:structuredBody/a:component"
            Dim nsmgr As XmlNamespaceManager = New XmlNamespaceManager(xmlDoc.NameTable)
            nsmgr.AddNamespace("a", "urn:hl7-org:v3")
            Dim nodeList As XmlNodeList = xmlDoc.SelectNodes(xpath, nsmgr)

            For Each node As XmlNode In nodeList
                For Each subNode As XmlNode In node.SelectNodes("a:section", nsmgr)
                    ' SelectSingleNode returns only the first templateId, so a section is judged
                    ' by that one alone.
                    If subNode.SelectSingleNode("a:templateId", nsmgr) IsNot Nothing AndAlso subNode.SelectSingleNode("a:templateId", nsmgr).Attributes("root").Value = "2.16.840.1.113883.10.20.22.2.1.1" Then
                        For Each entry As XmlNode In subNode.SelectNodes("a:entry", nsmgr)
                            For Each medication As XmlNode In entry.SelectNodes("a:substanceAdministration", nsmgr)

                                ' The row is added before any field is read, so an entry with no
                                ' readable fields still shows as a blank row.
                                row = fgFile.Rows.Add()

                                Try
                                    ' The narrative text serves as both notes and frequency unless
                                    ' an entryRelationship reference further down overwrites them.
                                    row("patient_notes") = medication.SelectSingleNode("a:text", nsmgr).InnerText
                                    row("frequency") = medication.SelectSingleNode("a:text", nsmgr).InnerText
                                Catch ex As Exception
                                End Try

                                Try
                                    row("route") = medication.SelectSingleNode("a:routeCode", nsmgr).Attributes("displayName").Value
                                Catch ex As Exception
                                    row("route") = ""
                                End Try

                                Try
                                    ' doseQuantity must be read before the medication text is
                                    ' built below, because that text includes the strength.
                                    row("strength_unit") = medication.SelectSingleNode("a:doseQuantity", nsmgr).Attributes("unit").Value
                                Catch ex As Exception
                                    row("strength_unit") = ""
                                End Try

                                Try
                                    row("strength_value") = medication.SelectSingleNode("a:doseQuantity", nsmgr).Attributes("value").Value
                                Catch ex As Exception
                                    row("strength_value") = ""
                                End Try

                                Try
                                    row("status") = medication.SelectSingleNode("a:statusCode", nsmgr).Attributes("code").Value
                                Catch ex As Exception
                                    row("status") = ""
                                End Try

                                Try
                                    row("form") = medication.SelectSingleNode("a:administrationUnitCode", nsmgr).Attributes("displayName").Value
                                Catch ex As Exception
                                    row("form") = ""
                                End Try

                                ' Each effectiveTime may carry low and/or high. A later element
                                ' overwrites an earlier one, and a missing low, high or value
                                ' attribute throws inside its Try and leaves that field unset.
                                For Each effectiveTime As XmlNode In medication.SelectNodes("a:effectiveTime", nsmgr)
                                    Try
                                        If effectiveTime.SelectSingleNode("a:low", nsmgr).Attributes("value").Name = "value" Then
                                            row("effective_dt") = effectiveTime.SelectSingleNode("a:low", nsmgr).Attributes("value").Value
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        If effectiveTime.SelectSingleNode("a:high", nsmgr).Attributes("value").Name = "value" Then
                                            row("end_date") = effectiveTime.SelectSingleNode("a:high", nsmgr).Attributes("value").Value
                                        End If
                                    Catch ex As Exception
                                    End Try
                                Next

                                ' Description and code come from manufacturedMaterial/code, but
                                ' only under a product whose first templateId root is one of the
                                ' two fixed values. These lookups have no Try of their own, so a
                                ' missing templateId or code ends extraction for all remaining
                                ' entries.
                                For Each consumable As XmlNode In medication.SelectNodes("a:consumable", nsmgr)
                                    For Each manufacturedProduct As XmlNode In consumable.SelectNodes("a:manufacturedProduct", nsmgr)
                                        If manufacturedProduct.SelectSingleNode("a:templateId", nsmgr).Attributes("root").Value = "2.16.840.1.113883.10.20.22.4.23" Or manufacturedProduct.SelectSingleNode("a:templateId", nsmgr).Attributes("root").Value = "2.16.840.1.113883.10.20.1.53" Then
                                            For Each manufacturedMaterial As XmlNode In manufacturedProduct.SelectNodes("a:manufacturedMaterial", nsmgr)
                                                row("description") = manufacturedMaterial.SelectSingleNode("a:code", nsmgr).Attributes("displayName").Value
                                                row("rxnorm") = manufacturedMaterial.SelectSingleNode("a:code", nsmgr).Attributes("code").Value
                                                ' Built in the same three-line shape as Populate,
                                                ' except that the "RxNorm: " label is always
                                                ' present. btnUp matches file rows on this exact
                                                ' text.
                                                row("medication") = row("description").ToString & vbCrLf & row("strength_value").ToString & " " & row("strength_unit").ToString & vbCrLf & "RxNorm: " & row("rxnorm").ToString()
                                                fgFile.AutoSizeRow(row.Index)
                                            Next
                                        End If
                                    Next
                                Next

                                ' A reference value points to a narrative "content" element
                                ' elsewhere in the document; when there are several acts, the last
                                ' one read wins.
                                For Each entryRelationship As XmlNode In medication.SelectNodes("a:entryRelationship", nsmgr)
                                    For Each act As XmlNode In entryRelationship.SelectNodes("a:act", nsmgr)
                                        Try
                                            Dim refId As String = act.SelectSingleNode("a:text", nsmgr).SelectSingleNode("a:reference", nsmgr).Attributes("value").Value
                                            row("patient_notes") = GetByReferenceId(refId)
                                            row("frequency") = GetByReferenceId(refId)
                                        Catch ex As Exception
                                            row("patient_notes") = ""
                                            row("patient_notes") = ""
                                        End Try
                                    Next
                                Next

                                For Each participant As XmlNode In medication.SelectNodes("a:participant", nsmgr)
                                    For Each participantRole As XmlNode In participant.SelectNodes("a:participantRole", nsmgr)
                                        If participantRole.SelectSingleNode("a:templateId", nsmgr).Attributes("root").Value = "2.16.840.1.113883.10.20.22.4.24" Then
                                            For Each playingEntity As XmlNode In participantRole.SelectNodes("a:playingEntity", nsmgr)
                                                fgFile.AutoSizeRow(row.Index)
                                            Next
                                        End If
                                    Next
                                Next

                            Next
                        Next
                    End If
                Next
            Next
        Catch ex As Exception
            MessageBox.Show("Error reading element from CCDA. File might not be a valid CCDA.")
        End Try

    End Sub

    ''' <summary>
    ''' Removes every "#" from the reference (Replace with start 1 replaces all occurrences), then
    ''' returns the inner text of the first "content" element whose ID matches. Elements without an
    ''' ID throw and are skipped. If nothing matches, the stripped id itself is returned: "#m1" with
    ''' no ID="m1" yields "m1".
    ''' </summary>
    Private Function GetByReferenceId(ByVal id As String) As String
        Dim content As String = ""
        id = Replace(id, "#", "", 1)
        For Each ele As XmlElement In xmlDoc.GetElementsByTagName("content")
            Try
                If ele.Attributes("ID").InnerText = id Then
                    content = ele.InnerText
                    Return content
                End If
            Catch ex As Exception
            End Try
        Next
        Return id
    End Function

    ''' <summary>
    ''' Re-fits the height so edited multi-line text stays fully visible.
    ''' </summary>
    Private Sub fgCurrent_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgCurrent.AfterEdit
        fgCurrent.AutoSizeRow(e.Row)
    End Sub

    ''' <summary>
    ''' Any manual row resize is immediately replaced by the auto-fitted height.
    ''' </summary>
    Private Sub fgCurrent_AfterResizeRow(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgCurrent.AfterResizeRow
        fgCurrent.AutoSizeRow(e.Row)
    End Sub

    Private Sub fgNew_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgNew.AfterEdit
        fgNew.AutoSizeRow(e.Row)
    End Sub

    Private Sub fgFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgFile.Click
    End Sub

#End Region

#Region "Date Convert"

    ''' <summary>
    ''' Reads the value by fixed positions: characters 0-3 are the year, 4-5 the month, 6-7 the day,
    ''' 8-9 the hour, 10-11 the minute and 12-13 the second. Anything after position 13 is ignored,
    ''' and missing time parts become "00". The hour stays in 24-hour form and AM or PM is appended
    ''' after the seconds. For example, twelve digits with hour "14" and minute "30" give
    ''' 'YYYY-MM-DD 14:30:00PM', and eight digits give 'YYYY-MM-DD 00:00:00AM'.
    ''' </summary>
    Private Function ConvertToDate(ByVal dt As String) As String
        Dim cnt As Integer = 0
        Dim mo As String = ""
        Dim yr As String = ""
        Dim da As String = ""
        Dim hr As String = ""
        Dim mi As String = ""
        Dim se As String = ""
        Dim ti As String = ""
        Dim ret As String = ""

        ' Quotes added by SaveMedication are removed first, so they do not shift the character
        ' positions.
        dt = Replace(dt, "'", "", 1)

        ' Iterating a String yields its Chars, each converted to a one-character String.
        For Each c As String In dt
            If cnt = 0 Then : yr = yr & c : End If
            If cnt = 1 Then : yr = yr & c : End If
            If cnt = 2 Then : yr = yr & c : End If
            If cnt = 3 Then : yr = yr & c : End If

            If cnt = 4 Then : mo = mo & c : End If
            If cnt = 5 Then : mo = mo & c : End If

            If cnt = 6 Then : da = da & c : End If
            If cnt = 7 Then : da = da & c : End If

            If cnt = 8 Then : hr = hr & c : End If
            If cnt = 9 Then : hr = hr & c : End If

            If cnt = 10 Then : mi = mi & c : End If
            If cnt = 11 Then : mi = mi & c : End If

            If cnt = 12 Then : se = se & c : End If
            If cnt = 13 Then : se = se & c : End If
            cnt += 1
        Next

        If hr = "" Then : hr = "00" : End If
        If mi = "" Then : mi = "00" : End If
        If se = "" Then : se = "00" : End If

        ti = "AM"
        ' A non-numeric hour throws here, and SaveMedication's catch turns that into a failed
        ' save.
        If Convert.ToInt32(hr) > 11 Then : ti = "PM" : End If

        ret = "'" & yr & "-" & mo & "-" & da & " " & hr & ":" & mi & ":" & se & ti & "'"

        Return ret
    End Function

#End Region

#Region "Transitions"

    ''' <summary>
    ''' Writes one transition-of-care row under a new GetKey key with the fixed type "Medication
    ''' Reconciliation". SaveComplete passes True for "Performed", and FormClosing passes False for
    ''' "Not Performed" when no save completed.
    ''' </summary>
    Private Sub InsertTransitionOfCare(ByVal bPerformed As Boolean)
        Dim status As String = "Performed"
        If bPerformed = False Then
            status = "Not Performed"
        End If

        Dim q As String = ""
        ' sent_electronic and all_info_present are always inserted as null, and the transition and
        ' create times use the same offset clock as the medication rows.
        q = "insert into patient_transition_of_care " &
            "(patient_id, transition_id, transition_type, provider_id, transition_status, " &
            "sent_electronic, all_info_present, transition_dt, create_dt) " &
            "values " &
            " (" & gnCurrentPatientId.ToString & ", " & GetKey("patient_transition_of_care", "transition_id").ToString & ", " &
            "'Medication Reconciliation', " &
            _providerId.ToString & ", '" & status & "', " &
            "null , null, dbo.offsetdate(" & gTimeOffset.ToString & "), dbo.offsetdate(" & gTimeOffset.ToString & "))"
        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, q)

    End Sub

#End Region

#Region "Clinical Decision"

    ''' <summary>
    ''' Runs after the medication rows are saved so the rules see the reconciled list. The viewer
    ''' opens only when alerts exist, and because Show is non-modal SaveComplete goes on to close
    ''' this form.
    ''' </summary>
    Private Sub ClinicalDecision()
        Dim Alerts As New ArrayList
        Alerts = RunClinicalDecisions(gnCurrentPatientId)
        If Alerts.Count > 0 Then
            Dim ClinicalDecisionsViewer As ClinicalDecisionsViewer = New ClinicalDecisionsViewer(Alerts)
            CenterWindowInTab(ClinicalDecisionsViewer)
            ClinicalDecisionsViewer.Show()
        End If
    End Sub

#End Region

End Class
