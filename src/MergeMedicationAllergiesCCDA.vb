' Reconciles a patient's medication allergies against the allergies carried in a CCDA document,
' using three grids: fgCurrent holds the patient's active allergies from the database, fgFile
' holds those parsed from the XML, and fgNew is the merged list the user builds. The down buttons
' copy a row into fgNew and hide its source. The up button removes a row from fgNew and shows its
' source again, so visibility in the two source grids records what has been moved. On save, CCDA
' rows in fgNew are inserted, kept database rows are touched, still-visible database rows are
' inactivated, clinical decision checks run and a transition-of-care record is written. Closing
' without a completed save writes that record as Not Performed instead.
Imports Melralin.Solutions.globals.swglobals
Imports Melralin.Solutions.swdbhelper.dbHelper
Imports System.Data.SqlClient
Imports System.Xml


Public Class MergeMedicationAllergiesCCDA

    Private _xml As String = ""
    Private xmlDoc As New XmlDocument
    ''' <summary>
    ''' Set only after a full save, so FormClosing does not log a second, Not Performed transition
    ''' record.
    ''' </summary>
    Private bSaveCompleted As Boolean
    ''' <summary>
    ''' Raised by SaveMedicationAllergies when any row fails; SaveComplete checks it to stop before
    ''' inactivating or logging.
    ''' </summary>
    Private bSaveFailed As Boolean
    ''' <summary>
    ''' Provider written on the transition-of-care row. GetProviderId fills it during Populate and
    ''' never leaves it zero, since 1 is its last fallback.
    ''' </summary>
    Private _providerId As Integer


    Public Sub New(ByVal xml As String)


        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.
        _xml = xml

        ' Row 0 is the header in each grid and every loop below skips index 0, so a count of 1
        ' leaves an empty grid with headers only.
        fgCurrent.Rows.Count = 1
        fgFile.Rows.Count = 1
        fgNew.Rows.Count = 1
        bManualSave = True


        ' With no resolver set, LoadXml does not fetch external DTDs or entities the document
        ' refers to. LoadXml runs before the Try, so malformed XML raises out of the constructor.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.LoadXml(_xml)

        Try
            ExtractFromCCDA()
        Catch ex As Exception
            MsgBox("This is not a valid CCDA.")
        End Try

        ' Populate runs after extraction and also sets _providerId, which both the save path and
        ' the close path use.
        Populate()

    End Sub

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        ZTableName = "xxx"

    End Function

    Private Sub Populate()
        Dim dr1 As SqlDataReader
        Dim row As C1.Win.C1FlexGrid.Row
        Dim sSql As String

        ' Resetting to the header row keeps a repeated call from duplicating rows.
        fgCurrent.Rows.Count = 1


        ' load medication allergies

        sSql = "SELECT medication_allergy_id, medication, reaction, status, rxnorm_id FROM patient_medication_allergy where patient_id = " & gnCurrentPatientId.ToString & " AND status = 'Active' "
        ' Only Active allergies of the current patient are listed, so inactive ones can neither be
        ' kept nor inactivated again here.
        dr1 = ExecuteReader(gDBConnection1, CommandType.Text, sSql)
        Do While dr1.Read

            ' The id column filled here is what btnUp_Click matches on to restore a row, and the
            ' key for the update and inactivate statements at save time.
            row = fgCurrent.Rows.Add
            fgCurrent(row.Index, "medication_allergy_id") = intNullToEmpty(dr1("medication_allergy_id"))
            fgCurrent(row.Index, "medication") = sNullToEmpty(dr1("medication"))
            fgCurrent(row.Index, "reaction") = sNullToEmpty(dr1("reaction"))
            fgCurrent(row.Index, "status") = sNullToEmpty(dr1("status"))
            fgCurrent(row.Index, "rxnorm") = sNullToEmpty(dr1("rxnorm_id"))

        Loop
        dr1.Close()

        ' Retrieve Provider who will perform reconciliation
        GetProviderId()


    End Sub

    ''' <summary>
    ''' Moves the selected database allergy into the merged list. The source row is hidden rather
    ''' than removed, so btnUp_Click can restore it and RemoveMedicationAllergy treats it as kept.
    ''' </summary>
    Private Sub btnCurrentDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCurrentDown.Click
        Dim row As C1.Win.C1FlexGrid.Row
        ' Init grid with resulting allergies
        If fgCurrent.Row > 0 Then
            ' A hidden row has already been moved, so selecting it again shows a message instead
            ' of adding a duplicate.
            If fgCurrent.Rows(fgCurrent.Row).Visible Then

                ' add row
                row = fgNew.Rows.Add
                fgNew(row.Index, "medication_allergy_id") = fgCurrent(fgCurrent.Row, "medication_allergy_id")
                fgNew(row.Index, "medication") = fgCurrent(fgCurrent.Row, "medication")
                fgNew(row.Index, "reaction") = fgCurrent(fgCurrent.Row, "reaction")
                fgNew(row.Index, "status") = fgCurrent(fgCurrent.Row, "status")
                fgNew(row.Index, "severity") = fgCurrent(fgCurrent.Row, "severity")
                fgNew(row.Index, "effective_dt") = fgCurrent(fgCurrent.Row, "effective_dt")
                fgNew(row.Index, "closed_dt") = fgCurrent(fgCurrent.Row, "closed_dt")
                ' The ccda column is left empty here, which marks the row as an existing record
                ' for btnUp_Click and SaveMedicationAllergies.
                fgNew(row.Index, "snomed_code") = ""
                fgNew(row.Index, "rxnorm") = fgCurrent(fgCurrent.Row, "rxnorm")

                fgCurrent.Rows(fgCurrent.Row).Visible = False
            Else
                MessageBox.Show("Select new column.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the selected merged row to its source grid, using the ccda flag to tell which grid
    ''' that is.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click

        If fgNew.Row > 0 Then
            If fgNew(fgNew.Row, "ccda") = "Y" Then
                For Each rowFile As C1.Win.C1FlexGrid.Row In fgFile.Rows
                    If rowFile.Index > 0 Then
                        ' CCDA rows have no database id, so they are matched by medication name.
                        ' The first file row with that name is made visible, and if none matches,
                        ' the row stays in fgNew.
                        If fgNew(fgNew.Row, "medication") = rowFile("medication") Then
                            rowFile.Visible = True
                            fgNew.Rows.Remove(fgNew.Row)
                            Exit For
                        End If
                    End If
                Next
            Else
                For Each rowNew As C1.Win.C1FlexGrid.Row In fgCurrent.Rows
                    If rowNew.Index > 0 Then
                        ' Database rows match on medication_allergy_id, and Exit For stops after
                        ' the first match, so only one row is restored.
                        If fgNew(fgNew.Row, "medication_allergy_id") = rowNew("medication_allergy_id") Then
                            rowNew.Visible = True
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
    ''' Copies the selected CCDA allergy into fgNew with ccda set to Y, which makes
    ''' SaveMedicationAllergies insert it as a new record. The file row stays hidden until
    ''' btnUp_Click restores it.
    ''' </summary>
    Private Sub btnFileDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileDown.Click

        Dim row As C1.Win.C1FlexGrid.Row

        ' Init grid with resulting allergies
        If fgFile.Row > 0 Then
            If fgFile.Rows(fgFile.Row).Visible Then

                ' add row
                row = fgNew.Rows.Add
                fgNew(row.Index, "medication") = fgFile(fgFile.Row, "medication")
                fgNew(row.Index, "reaction") = fgFile(fgFile.Row, "reaction")
                fgNew(row.Index, "status") = fgFile(fgFile.Row, "status")
                fgNew(row.Index, "severity") = fgFile(fgFile.Row, "severity")
                fgNew(row.Index, "effective_dt") = fgFile(fgFile.Row, "effective_dt")
                fgNew(row.Index, "closed_dt") = fgFile(fgFile.Row, "closed_dt")
                fgNew(row.Index, "snomed_code") = fgFile(fgFile.Row, "snomed_code")
                fgNew(row.Index, "rxnorm") = fgFile(fgFile.Row, "rxnorm")
                fgNew(row.Index, "ccda") = "Y"

                fgFile.Rows(fgFile.Row).Visible = False
            Else
                MessageBox.Show("Select new column.")
            End If
        End If
    End Sub

    Private Sub MergeMedicationAllergiesCCDA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The handler runs on every close, including the one SaveComplete triggers. bSaveCompleted
        ' tells them apart, so a cancelled or failed save logs the reconciliation as Not
        ' Performed.
        If Not bSaveCompleted Then
            InsertTransitionOfCare(False)
        End If

    End Sub

    ''' <summary>
    ''' Order matters: new allergies are inserted and left-out ones inactivated before the decision
    ''' checks run, so the checks see the merged list. SaveMedicationAllergies catches its own
    ''' errors; after a failed insert the later steps are skipped, and closing logs the
    ''' reconciliation as Not Performed.
    ''' </summary>
    Public Overrides Function SaveComplete() As Boolean
        ' Cleared first so that a failure on an earlier attempt does not block a retry.
        bSaveFailed = False
        SaveMedicationAllergies()
        If bSaveFailed Then Return False
        RemoveMedicationAllergy()
        ClinicalDecision()
        InsertTransitionOfCare(True)
        ' Set before Me.Close so the FormClosing handler sees the save as done and writes no
        ' second record.
        bSaveCompleted = True
        Me.Close()
        Return True

    End Function

    Private Sub GetProviderId()
        Dim sSql As String
        Dim dr As SqlDataReader


        ' First choice is the provider on the case of the patient's highest visit_id; if the join
        ' returns several rows, the loop keeps the last one read.
        sSql = "SELECT c.provider_id FROM visits v, cases c WHERE v.case_id=c.case_id and v.visit_id=(select max(visit_id) from visits where patient_id=" & gnCurrentPatientId.ToString & ")"
        dr = ExecuteReader(gDBConnection1, CommandType.Text, sSql)
        Do While dr.Read
            _providerId = intNullToEmpty(dr.Item("provider_id"))
        Loop
        dr.Close()

        ' Falls back to the patient's newest case by case_id, reading only the first row.
        If _providerId = 0 Then
            sSql = "SELECT c.provider_id FROM cases c  where patient_id =" & gnCurrentPatientId.ToString & " order by case_id desc"
            dr = ExecuteReader(gDBConnection1, CommandType.Text, sSql)
            If dr.Read Then
                _providerId = intNullToEmpty(dr.Item("provider_id"))
            End If
            dr.Close()
        End If

        ' When neither query gives a provider, 1 is used so the transition insert always has a
        ' value.
        If _providerId = 0 Then
            _providerId = 1
        End If

    End Sub

    ''' <summary>
    ''' Each fgNew row is either inserted or touched, depending on the ccda flag. The whole loop
    ''' shares one Try, so an exception stops at the failing row: rows before it have already been
    ''' sent to the database and later ones are not.
    ''' </summary>
    Private Sub SaveMedicationAllergies()

        Try
            For Each row As C1.Win.C1FlexGrid.Row In fgNew.Rows

                If row.Index > 0 Then

                    If fgNew(row.Index, "ccda") = "Y" Then


                        Dim effectiveDt As String = ""
                        ' An empty effective date from the CCDA becomes the SQL literal NULL.
                        ' Otherwise the value is wrapped in quotes, and ConvertToDate strips them
                        ' again and returns a quoted date literal.
                        If row("effective_dt") = Nothing Then
                            row("effective_dt") = "NULL"
                            effectiveDt = "NULL"
                        Else
                            row("effective_dt") = "'" + row("effective_dt") + "'"
                            effectiveDt = ConvertToDate(row("effective_dt").ToString)
                        End If

                        ' GetKey supplies the next medication_allergy_id, and the same id goes
                        ' into the audit entry.
                        Dim newid As Integer = GetKey("patient_medication_allergy", "medication_allergy_id")
                        Dim medallergyid As Integer
                        medallergyid = newid.ToString
                        ' Text values double their single quotes so they fit inside SQL string
                        ' literals. effectiveDt goes in unquoted because it is already NULL or a
                        ' quoted literal. create_dt and update_dt both come from dbo.offsetdate
                        ' with gTimeOffset.
                        Dim sSql As String = "INSERT INTO patient_medication_allergy (medication_allergy_id, reaction, medication, patient_id, status, severity, effective_dt, closed_dt, rxnorm_id, create_dt, update_dt) VALUES(" & medallergyid.ToString & ", '" & Replace(row("reaction").ToString, "'", "''") & "', '" & Replace(row("medication").ToString, "'", "''") & "', " & gnCurrentPatientId.ToString & ", '" & Replace(row("status").ToString, "'", "''") & "', '" & Replace(row("severity").ToString, "'", "''") & "', " + effectiveDt + ", '" & Replace(row("closed_dt").ToString, "'", "''") & "', '" & Replace(row("rxnorm").ToString, "'", "''") & "', dbo.offsetdate(" & gTimeOffset.ToString & "), dbo.offsetdate(" & gTimeOffset.ToString & ") )"

                        ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)
                        AuditInsert(ZScreenId, gnCurrentPatientId, 0, 0, "", medallergyid.ToString & " - " & row("medication").ToString, "patient_medication_allergy", "Adding Medication Allergy", "C")

                    Else
                        ' Rows kept from the database are not rewritten; only update_dt is
                        ' refreshed, keyed on the id copied from fgCurrent.
                        If row.Index > 0 Then

                            ' if not from CCDA
                            Dim sSql As String = "UPDATE patient_medication_allergy SET update_dt = (dbo.offsetdate(" & gTimeOffset.ToString & ")) WHERE medication_allergy_id = " & row("medication_allergy_id").ToString
                            ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)
                        End If
                    End If

                End If

            Next
        Catch ex As Exception
            bSaveFailed = True
            MessageBox.Show("Error saving element from CCDA. File might not be a valid CCDA.")
        End Try

    End Sub

    ''' <summary>
    ''' Splits a compact CCDA timestamp by character position: 0-3 year, 4-5 month, 6-7 day, 8-9
    ''' hour, 10-11 minute, 12-13 second. Characters past position 13 are ignored.
    ''' </summary>
    Private Function ConvertToDate(ByVal dt As String) As String

        Dim ret As String
        Dim i As Integer = 0
        Dim year As String = ""
        Dim month As String = ""
        Dim day As String = ""
        Dim hour As String = ""
        Dim minute As String = ""
        Dim second As String = ""
        Dim meridian As String

        dt = Replace(dt, "'", "")

        For Each ch As String In dt
            If i = 0 Then
                year = year + ch
            End If
            If i = 1 Then
                year = year + ch
            End If
            If i = 2 Then
                year = year + ch
            End If
            If i = 3 Then
                year = year + ch
            End If
            If i = 4 Then
                month = month + ch
            End If
            If i = 5 Then
                month = month + ch
            End If
            If i = 6 Then
                day = day + ch
            End If
            If i = 7 Then
                day = day + ch
            End If
            If i = 8 Then
                hour = hour + ch
            End If
            If i = 9 Then
                hour = hour + ch
            End If
            If i = 10 Then
                minute = minute + ch
            End If
            If i = 11 Then
                minute = minute + ch
            End If
            If i = 12 Then
                second = second + ch
            End If
            If i = 13 Then
                second = second + ch
            End If
            i = i + 1
        Next

        ' A date-only value leaves the time parts empty, and they default to 00. For example,
        ' '20120315' gives '2012-03-15 00:00:00AM'.
        If hour = "" Then
            hour = "00"
        End If

        If minute = "" Then
            minute = "00"
        End If

        If second = "" Then
            second = "00"
        End If

        meridian = "AM"
        ' The suffix follows the two-digit hour: '20120315143000' gives hour 14, so PM and
        ' '2012-03-15 14:30:00PM'. A non-numeric hour throws here, which SaveMedicationAllergies
        ' turns into a failed save.
        If Convert.ToInt32(hour) > 11 Then
            meridian = "PM"
        End If

        ret = "'" + year + "-" + month + "-" + day + " " + hour + ":" + minute + ":" + second + meridian + "'"

        Return ret
    End Function
    ''' <summary>
    ''' Every fgCurrent row still visible at this point was not moved into fgNew, so it is set to
    ''' InActive and audited with its id and medication. Hidden rows were kept and are left alone.
    ''' This only runs after SaveMedicationAllergies succeeded.
    ''' </summary>
    Private Sub RemoveMedicationAllergy()

        For Each row As C1.Win.C1FlexGrid.Row In fgCurrent.Rows

            If row.Index > 0 Then
                If row.Visible Then
                    Dim sSql As String = "UPDATE patient_medication_allergy SET status = 'InActive' WHERE medication_allergy_id = " & row("medication_allergy_id").ToString & " "
                    ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)
                    AuditInsert(ZScreenId, gnCurrentPatientId, 0, 0, row("medication_allergy_id").ToString & " - " & row("medication").ToString, "", "patient_medication_allergy", "Removing Medication Allergy", "D")

                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Fills fgFile from the allergies section of the CCDA. Sections with no templateId are passed
    ''' over. Any exception, for example from an act with no templateId, ends the whole walk through
    ''' the outer Catch; rows added so far are kept.
    ''' </summary>
    Private Sub ExtractFromCCDA()
        Dim nodelist As XmlNodeList

        Dim xPath As String
        Dim ns As XmlNamespaceManager
        Dim row As C1.Win.C1FlexGrid.Row

        Try

            ' CCDA elements live in the HL7 v3 namespace, so every XPath step uses the a prefix
            ' mapped to it; unprefixed names would not match.
            xPath = "a:ClinicalDocument/a:component/a:structuredBody/a:component"
            ns = New XmlNamespaceManager(xmlDoc.NameTable)
            ns.AddNamespace("a", "urn:hl7-org:v3")
            nodelist = xmlDoc.SelectNodes(xPath, ns)

            For Each nodeComponent As XmlNode In nodelist
                For Each nodeSection As XmlNode In nodeComponent.SelectNodes("a:section", ns)

                    ' if section is allergies (2.16.840.1.113883.10.20.22.2.6.1)
                    If nodeSection.SelectSingleNode("a:templateId", ns) IsNot Nothing AndAlso nodeSection.SelectSingleNode("a:templateId", ns).Attributes("root").Value = "2.16.840.1.113883.10.20.22.2.6.1" Then

                        For Each nodeEntries As XmlNode In nodeSection.SelectNodes("a:entry", ns)
                            For Each nodeAct As XmlNode In nodeEntries.SelectNodes("a:act", ns)

                                ' if act element is allergy problem act (2.16.840.1.113883.10.20.22.4.30)
                                If nodeAct.SelectSingleNode("a:templateId", ns).Attributes("root").Value = "2.16.840.1.113883.10.20.22.4.30" Then

                                    For Each nodeEntryRelationship As XmlNode In nodeAct.SelectNodes("a:entryRelationship", ns)
                                        For Each nodeAdverseObservation As XmlNode In nodeEntryRelationship.SelectNodes("a:observation", ns)
                                            ' row is cleared for each observation so the steps
                                            ' below can tell whether a playingEntity produced a
                                            ' grid row for it.
                                            row = Nothing
                                            ' Only observations with this templateId add rows.
                                            ' Others leave row as Nothing and are skipped by the
                                            ' date and detail steps.
                                            If nodeAdverseObservation.SelectSingleNode("a:templateId", ns).Attributes("root").Value = "2.16.840.1.113883.10.20.22.4.7" Then
                                                'Get Medication
                                                For Each nodeParticipant As XmlNode In nodeAdverseObservation.SelectNodes("a:participant", ns)
                                                    For Each nodeParticipantRole As XmlNode In nodeParticipant.SelectNodes("a:participantRole", ns)
                                                        ' One fgFile row is added per playingEntity. When an
                                                        ' observation has several, the dates, status,
                                                        ' reaction and severity below go only to the last
                                                        ' row added.
                                                        For Each nodeplayingEntity As XmlNode In nodeParticipantRole.SelectNodes("a:playingEntity", ns)
                                                            Try
                                                                row = fgFile.Rows.Add
                                                                ' The medication name comes from the displayName of
                                                                ' code, falls back to the displayName of its
                                                                ' translation child, and is otherwise an empty
                                                                ' string.
                                                                fgFile(row.Index, "medication") = nodeplayingEntity.SelectSingleNode("a:code", ns).Attributes("displayName").Value
                                                            Catch ex As Exception
                                                                Try
                                                                    fgFile(row.Index, "medication") = nodeplayingEntity.SelectSingleNode("a:code", ns).SelectSingleNode("a:translation", ns).Attributes("displayName").Value
                                                                Catch ex2 As Exception
                                                                    fgFile(row.Index, "medication") = ""
                                                                End Try
                                                            End Try

                                                            Try
                                                                ' The code attribute becomes the rxnorm value; a
                                                                ' missing code leaves it empty.
                                                                fgFile(row.Index, "rxnorm") = nodeplayingEntity.SelectSingleNode("a:code", ns).Attributes("code").Value
                                                            Catch ex2 As Exception
                                                                If row IsNot Nothing Then
                                                                    fgFile(row.Index, "rxnorm") = ""
                                                                End If
                                                            End Try

                                                        Next
                                                    Next
                                                Next


                                                'get effective time and end time
                                                Try
                                                    ' The start date comes from effectiveTime/low. When
                                                    ' no row was created, row is Nothing, the assignment
                                                    ' throws and the catch leaves nothing set.
                                                    row("effective_dt") = nodeAdverseObservation.SelectSingleNode("a:effectiveTime", ns).SelectSingleNode("a:low", ns).Attributes("value").Value
                                                Catch ex As Exception
                                                    If row IsNot Nothing Then
                                                        row("effective_dt") = ""
                                                    End If
                                                End Try
                                                Try
                                                    ' The end date comes from effectiveTime/high and is
                                                    ' empty when absent.
                                                    row("closed_dt") = nodeAdverseObservation.SelectSingleNode("a:effectiveTime", ns).SelectSingleNode("a:high", ns).Attributes("value").Value
                                                Catch ex As Exception
                                                    If row IsNot Nothing Then
                                                        row("closed_dt") = ""
                                                    End If
                                                End Try

                                            End If

                                            'get status, reaction and severity
                                            If row IsNot Nothing Then
                                            ' Nested observations are told apart by templateId:
                                            ' one fills status, one reaction and one severity. A
                                            ' later match overwrites an earlier one.
                                            For Each nodeEntryRelationshipTwo As XmlNode In nodeAdverseObservation.SelectNodes("a:entryRelationship", ns)
                                                For Each nodeObsTwo As XmlNode In nodeEntryRelationshipTwo.SelectNodes("a:observation", ns)
                                                    If nodeObsTwo.SelectSingleNode("a:templateId", ns).Attributes("root").Value = "2.16.840.1.113883.10.20.22.4.28" Then
                                                        fgFile(row.Index, "status") = nodeObsTwo.SelectSingleNode("a:value", ns).Attributes("displayName").Value
                                                    End If
                                                    If nodeObsTwo.SelectSingleNode("a:templateId", ns).Attributes("root").Value = "2.16.840.1.113883.10.20.22.4.9" Then
                                                        fgFile(row.Index, "reaction") = nodeObsTwo.SelectSingleNode("a:value", ns).Attributes("displayName").Value
                                                    End If
                                                    If nodeObsTwo.SelectSingleNode("a:templateId", ns).Attributes("root").Value = "2.16.840.1.113883.10.20.22.4.8" Then
                                                        fgFile(row.Index, "severity") = nodeObsTwo.SelectSingleNode("a:value", ns).Attributes("displayName").Value
                                                    ElseIf fgFile(row.Index, "severity") Is Nothing Then
                                                        fgFile(row.Index, "severity") = ""
                                                    End If

                                                Next
                                            Next
                                            End If
                                        Next
                                    Next
                                End If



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
    ''' Runs after the allergy updates, so its results reflect the saved list. The viewer opens only
    ''' when at least one item comes back, and Show does not block, so SaveComplete goes on to close
    ''' this form.
    ''' </summary>
    Private Sub ClinicalDecision()

        Dim cds As New ArrayList
        cds = RunClinicalDecisions(gnCurrentPatientId)
        If cds.Count > 0 Then
            Dim frm As New swClinicalDecisions.ClinicalDecisionsViewer(cds)
            CenterWindowInTab(frm)
            frm.Show()
        End If

    End Sub
    ''' <summary>
    ''' Writes one Medication Reconciliation row for the patient with a new transition_id from
    ''' GetKey and the provider from _providerId. bPerformed only switches the status text between
    ''' Performed and Not Performed.
    ''' </summary>
    Private Sub InsertTransitionOfCare(ByVal bPerformed As Boolean)
        Dim sSql As String = ""
        Dim sAction As String

        sAction = "Performed"

        If Not bPerformed Then
            sAction = "Not Performed"
        End If

        sSql = "insert into patient_transition_of_care (patient_id, transition_id, transition_type, provider_id, transition_status, sent_electronic, all_info_present, transition_dt, create_dt) values "

        ' sent_electronic and all_info_present are stored as null, and transition_dt and create_dt
        ' both take dbo.offsetdate with gTimeOffset.
        sSql = sSql & " (" & gnCurrentPatientId.ToString & ", " & GetKey("patient_transition_of_care", "transition_id").ToString & ", 'Medication Reconciliation', " & _providerId.ToString & ", '" & sAction & "', null , null, dbo.offsetdate(" & gTimeOffset.ToString & "), dbo.offsetdate(" & gTimeOffset.ToString & "))"

        ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)


    End Sub

End Class
