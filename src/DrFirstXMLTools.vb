Option Strict On
Imports melralin.solutions.globals.swglobals
Imports melralin.solutions.swdbhelper
Imports melralin.solutions.swdbhelper.dbHelper
Imports System.Xml
Imports System.Data.SqlClient

''' <summary>
''' Field values, apart from snomedCode, are plain selector indexes for getURLFromANSResponse's
''' address argument; snomedCode goes into the snomed_code column of each allergy row that
''' insertObjectToDB inserts, and its UPDATE branch leaves that column as it was.
''' </summary>
Public Class DrFirstXMLTools
    Public snomedCode As String = "416098002"
    ''' <summary>
    ''' Indexes 0 to 11 follow the order of the address elements read in getURLFromANSResponse, but
    ''' its Select Case maps only 0 through 6, so the later indexes return Nothing from it.
    ''' </summary>
    Public ServerIPAddress As Integer = 0
    Public Status As Integer = 1
    Public WebBrowserURL As Integer = 2
    Public WinUploadURL As Integer = 3
    Public WinDownloadURL As Integer = 4
    Public EngineUploadURL As Integer = 5
    Public EngineDownloadURL As Integer = 6
    Public LinkUploadURL As Integer = 7
    Public aACLinkUploadURL As Integer = 8
    Public ACLinkDownloadURL As Integer = 9
    Public SphoneDownloadURL As Integer = 10
    Public SphoneBrowserURL As Integer = 11
    ''' <summary>
    ''' When True, insertObjectToDB writes medications into patient_meds_administered instead of
    ''' patient_medications. updatePatientAllMed then follows a successful medication sync with a
    ''' deletion request for the last medication processed.
    ''' </summary>
    Public MedicationsAdministered As Boolean = False
    Public CalledByPrescriptions As Boolean = False
    ''' <summary>
    ''' Target table for medication upserts in insertObjectToDB and for the key fetched in updateRX.
    ''' Once insertObjectToDB switches it to patient_meds_administered, no code in this class sets
    ''' it back, so the switch lasts for the life of the instance.
    ''' </summary>
    Private MedicationTable As String = "patient_medications"
    ''' <summary>
    ''' LastRcopiaId, LastNDCId and LastBrandName are overwritten for each medication in
    ''' insertObjectToDB, deleted ones included, so after a sync they describe the final list item.
    ''' An empty list leaves whatever an earlier sync stored.
    ''' </summary>
    Private LastRcopiaId As String
    Private LastNDCId As String
    Private LastBrandName As String

    ''' <summary>
    ''' launchFrom 1 syncs allergies and launchFrom 2 syncs medications for gnCurrentPatientId. Each
    ''' reads the stored last-update stamp, asks the remote service for changes since then, upserts
    ''' the returned items, advances the stamp and reconciles the placeholder row. Any other
    ''' launchFrom reaches End Function and returns the Boolean default False. A False after a
    ''' message box means the sync stopped at that step, and later steps did not run.
    ''' </summary>
    Public Function updatePatientAllMed(ByVal launchFrom As Integer) As Boolean
        If launchFrom = 1 Then

            '1 = Allergy Button
            Dim sSQLforLastAllergyUpdate As String
            ' The reader is read without checking Read's result, so the current patient must have
            ' a patient row before this runs.
            Dim daLastAllergyUpdate As DateTime
            Dim sLastAllergyUpdate As String
            sSQLforLastAllergyUpdate = "SELECT last_allergy_update FROM patient WHERE patient_id = '" & gnCurrentPatientId.ToString & "'"
            Dim objAllergySDR As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQLforLastAllergyUpdate)
            objAllergySDR.Read()
            daLastAllergyUpdate = dtNullToEmpty(objAllergySDR.GetValue(0))
            ' The null test, not the converted value, decides the text. A null stamp sends an
            ' empty LastUpdateDate element, and only a stored date is formatted.
            If Not objAllergySDR.IsDBNull(0) Then
                ' The invariant "G" pattern is MM/dd/yyyy HH:mm:ss. The request text therefore
                ' does not depend on the workstation's culture settings.
                sLastAllergyUpdate = daLastAllergyUpdate.ToString("G", System.Globalization.DateTimeFormatInfo.InvariantInfo)
            Else
                sLastAllergyUpdate = ""
            End If
            objAllergySDR.Close()

            Dim sBodyAllergy As String = "<Request><Command>update_allergy</Command><LastUpdateDate>" & sLastAllergyUpdate & "</LastUpdateDate><Patient><ExternalID>" & gnCurrentPatientId.ToString & "</ExternalID></Patient></Request>"
            ' The same envelope, with vendor name, password, application, practice, station and
            ' system names taken from globals, is rebuilt by every request method in this class.
            ' Only the Request body differs between calls.
            Dim sRequestXmlAllergy As String = "<?xml version=""1.0"" encoding=""UTF-8""?><RCExtRequest version = ""2.35""><TraceInformation><RequestMessageID>patienttrace1234</RequestMessageID></TraceInformation><Caller><VendorName>" & gRcopiaPatientSystemName & "</VendorName><VendorPassword>" & gRcopiaSecretKey & "</VendorPassword><Application>" & gRcopiaApp & "</Application><Version>1.0</Version><PracticeName>" & gRcopiaPracticeName & "</PracticeName><Station>" & gComputerName & "</Station></Caller><SystemName>" & gRcopiaPortalSystemName & "</SystemName><RcopiaPracticeUsername>" & gRcopiaPracticeUserName & "</RcopiaPracticeUsername>" & sBodyAllergy & "</RCExtRequest>"
            ' The payload is posted as xml= followed by the raw XML, without URL encoding.
            ' uploadPatientRcopia instead goes through rcopiaPostWrapper2, which encodes it.
            Dim bodyallergyresponse As XmlDocument = rcopiaPostWrapper(gRcopiaDownloadURL, "xml=" & sRequestXmlAllergy, 1)

            ' An empty document from a failed post also fails here, because responseISOK finds no
            ' Status element and compares an empty string with ok.
            If Not responseISOK(bodyallergyresponse) Then
                MessageBox.Show("An error has occured with Rcopia getting allergies")
                Return False
            Else
                Dim alAllergyList As New ArrayList
                alAllergyList = populateAllergyObject(bodyallergyresponse)
                ' The stamp advances only when insertObjectToDB reports that every item was
                ' written without an exception. If any row failed, the next sync asks again from
                ' the old stamp and receives the same changes.
                If insertObjectToDB(alAllergyList, 1, bodyallergyresponse) Then updateLastUpdate(gnCurrentPatientId, bodyallergyresponse, 1)
                ' clearNKDA runs after the upsert because it decides the nkda placeholder's status
                ' from the allergies that were just written.
                clearNKDA(gnCurrentPatientId)
            End If
            Return True
        ElseIf launchFrom = 2 Then
            '2 = Medication Button

            Dim sSQLforLastMedUpdate As String
            Dim daLastMedUpdate As DateTime
            Dim sLastMedUpdate As String
            sSQLforLastMedUpdate = "SELECT last_med_update FROM patient WHERE patient_id = '" & gnCurrentPatientId.ToString & "'"
            Dim objMedicationSDR As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQLforLastMedUpdate)
            objMedicationSDR.Read()
            daLastMedUpdate = dtNullToEmpty(objMedicationSDR.GetValue(0))
            If Not objMedicationSDR.IsDBNull(0) Then
                sLastMedUpdate = daLastMedUpdate.ToString("G", System.Globalization.DateTimeFormatInfo.InvariantInfo)
            Else
                sLastMedUpdate = ""
            End If
            objMedicationSDR.Close()


            Dim sBodyMedication As String = "<Request><Command>update_medication</Command><LastUpdateDate>" & sLastMedUpdate & "</LastUpdateDate><Patient><ExternalID>" & gnCurrentPatientId.ToString & "</ExternalID></Patient></Request>"
            Dim sRequestXmlMedication As String = "<?xml version=""1.0"" encoding=""UTF-8""?><RCExtRequest version = ""2.35""><TraceInformation><RequestMessageID>patienttrace1234</RequestMessageID></TraceInformation><Caller><VendorName>" & gRcopiaPatientSystemName & "</VendorName><VendorPassword>" & gRcopiaSecretKey & "</VendorPassword><Application>" & gRcopiaApp & "</Application><Version>1.0</Version><PracticeName>" & gRcopiaPracticeName & "</PracticeName><Station>" & gComputerName & "</Station></Caller><SystemName>" & gRcopiaPortalSystemName & "</SystemName><RcopiaPracticeUsername>" & gRcopiaPracticeUserName & "</RcopiaPracticeUsername>" & sBodyMedication & "</RCExtRequest>"
            Dim bodymedicationresponse As XmlDocument = rcopiaPostWrapper(gRcopiaDownloadURL, "xml=" & sRequestXmlMedication, 1)

            If Not responseISOK(bodymedicationresponse) Then
                MessageBox.Show("And error has occured with Rcopia getting medications")
                Return False
            Else
                Dim alMedicationList As New ArrayList
                alMedicationList = populateMedicationObject(bodymedicationresponse)
                ' The medication stamp follows the same rule: it moves only when every item in the
                ' list was written.
                If insertObjectToDB(alMedicationList, 2, bodymedicationresponse) Then updateLastUpdate(gnCurrentPatientId, bodymedicationresponse, 2)
                ' clearNKM looks only at patient_medications. It runs after the upsert so that
                ' newly inserted open medications close the placeholder.
                clearNKM(gnCurrentPatientId)

                ' Erase last Administered Med from RCOPIA
                If Me.MedicationsAdministered Then

                    ' The deletion targets the item recorded in LastRcopiaId, LastNDCId and
                    ' LastBrandName, which insertObjectToDB set a few lines above in this same
                    ' call. Moving this block before the upsert would send the previous sync's
                    ' item instead. Provider comes from gRcopiaUserID.
                    sBodyMedication = "<Request><Command>send_medication</Command><MedicationList><Medication><Deleted>y</Deleted><RcopiaID>" & LastRcopiaId & "</RcopiaID><Patient><ExternalID>" & gnCurrentPatientId.ToString & "</ExternalID></Patient><Provider>" & gRcopiaUserID & "</Provider><Sig><Drug><NDCID>" & LastNDCId & "</NDCID><BrandName>" & LastBrandName & "</BrandName></Drug></Sig></Medication></MedicationList></Request>"
                    sRequestXmlMedication = "<?xml version=""1.0"" encoding=""UTF-8""?><RCExtRequest version = ""2.35""><TraceInformation><RequestMessageID>patienttrace1234</RequestMessageID></TraceInformation><Caller><VendorName>" & gRcopiaPatientSystemName & "</VendorName><VendorPassword>" & gRcopiaSecretKey & "</VendorPassword><Application>" & gRcopiaApp & "</Application><Version>1.0</Version><PracticeName>" & gRcopiaPracticeName & "</PracticeName><Station>" & gComputerName & "</Station></Caller><SystemName>" & gRcopiaPortalSystemName & "</SystemName><RcopiaPracticeUsername>" & gRcopiaPracticeUserName & "</RcopiaPracticeUsername>" & sBodyMedication & "</RCExtRequest>"
                    ' The response variable is reused, so after this point it holds the deletion
                    ' reply and no longer the medication list.
                    bodymedicationresponse = rcopiaPostWrapper(gRcopiaDownloadURL, "xml=" & sRequestXmlMedication, 1)

                    If Not responseISOK(bodymedicationresponse) Then
                        MessageBox.Show("And error has occured with Rcopia removing Administered Medication")
                        Return False
                    End If

                End If
                Return True

            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' Loads a saved response file from disk and stores the allergies it contains when its Status
    ''' is ok. Load errors are swallowed, so the status check runs on whatever the document holds
    ''' after the failed load.
    ''' </summary>
    Public Sub processMedAllXML(ByVal XMLFilePath As String)
        Dim response As New ArrayList
        Dim responseXML As New XmlDocument
        Try
            responseXML.Load(XMLFilePath)
        Catch ex As System.Exception
        End Try
        If responseXML.SelectSingleNode("RCExtResponse/Response/Status").InnerText = "ok" Then
            If 1 = 1 Then
                response = populateAllergyObject(responseXML)
                insertObjectToDB(response, 1, responseXML)
            Else
                response = populateMedicationObject(responseXML)
                insertObjectToDB(response, 2, responseXML)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one PatientAllergy per RCExtResponse/Response/AllergyList/Allergy element.
    ''' ifNodeIncluded turns every missing element into an empty string, and the echoed request
    ''' Command is copied onto each item. onsetDate leaves this method as a ready SQL literal
    ''' because insertObjectToDB splices it into SQL without quotes of its own.
    ''' </summary>
    Public Function populateAllergyObject(ByVal responseXML As XmlDocument) As ArrayList
        Dim patientAllergyList As New ArrayList
        Dim sCommand As String
        Dim allergyNodeList As XmlNodeList = responseXML.SelectNodes("RCExtResponse/Response/AllergyList/Allergy")
        sCommand = ifNodeIncluded(responseXML.SelectSingleNode("RCExtResponse/Request/Command"), "")
        For Each _node As XmlNode In allergyNodeList
            Dim patientAllergy As New PatientAllergy
            patientAllergy.command = sCommand
            patientAllergy.allergenName = ifNodeIncluded(_node.SelectSingleNode("Allergen/Name"), "")
            patientAllergy.allergyExternalID = ifNodeIncluded(_node.SelectSingleNode("ExternalID"), "")
            patientAllergy.allergyRcopiaID = ifNodeIncluded(_node.SelectSingleNode("RcopiaID"), "")

            ' Status is decided by which child is absent. If neither Status/Inactive nor
            ' Status/Active exists, both tests fire and the second wins, giving InActive. If both
            ' exist, neither test fires and status and closedDate stay Nothing.
            If _node.SelectSingleNode("Status/Inactive") Is Nothing Then
                ' Status is Active
                patientAllergy.status = "Active"
                patientAllergy.closedDate = ""
            End If

            ' The "u" pattern yields yyyy-MM-dd HH:mm:ssZ, so Substring(0, 10) keeps just
            ' yyyy-MM-dd. That value later fills closed_dt only when the row had none.
            If _node.SelectSingleNode("Status/Active") Is Nothing Then
                ' Status is Inactive
                patientAllergy.status = "InActive"
                ' mark as inactive today (the api does not provide a date for closing)
                patientAllergy.closedDate = Today().ToString("u").Substring(0, 10)
            End If

            patientAllergy.drugFDBID = ifNodeIncluded(_node.SelectSingleNode("Allergen/Drug/FirstDataBankMedID"), "")
            patientAllergy.drugGroupFBD = ifNodeIncluded(_node.SelectSingleNode("Allergen/AllergyGroup/FDBSpecificGroupID"), "")
            patientAllergy.drugGroupCrossFDB = ifNodeIncluded(_node.SelectSingleNode("Allergen/AllergyGroup/FDBCrossSensGroupID"), "")
            ' NDCID can carry several codes separated by commas; GetSingleNDC keeps only the first
            ' one.
            patientAllergy.drugNDCID = GetSingleNDC(ifNodeIncluded(_node.SelectSingleNode("Allergen/Drug/NDCID"), ""))
            patientAllergy.drugRcopiaID = ifNodeIncluded(_node.SelectSingleNode("Allergen/Drug/RcopiaID"), "")
            patientAllergy.lastModifiedBy = ifNodeIncluded(_node.SelectSingleNode("Allergen/Drug/RcopiaID"), "")
            patientAllergy.onsetDate = ifNodeIncluded(_node.SelectSingleNode("OnsetDate"), "")
            patientAllergy.patientExternalID = ifNodeIncluded(_node.SelectSingleNode("Patient/ExternalID"), "")
            patientAllergy.patientRcopiaID = ifNodeIncluded(_node.SelectSingleNode("Patient/RcopiaID"), "")
            patientAllergy.patientFirstName = ifNodeIncluded(_node.SelectSingleNode("Patient/FirstName"), "")
            patientAllergy.patientLastName = ifNodeIncluded(_node.SelectSingleNode("Patient/LastName"), "")
            patientAllergy.patientMiddleName = ifNodeIncluded(_node.SelectSingleNode("Patient/MiddleName"), "")

            patientAllergy.reaction = ifNodeIncluded(_node.SelectSingleNode("Reaction/Description"), "")

            patientAllergy.groupName = ifNodeIncluded(_node.SelectSingleNode("Allergen/AllergyGroup/Name"), "")
            patientAllergy.RxNormID = ifNodeIncluded(_node.SelectSingleNode("Allergen/Drug/RxnormID"), "")
            patientAllergy.RxnormIDType = ifNodeIncluded(_node.SelectSingleNode("Allergen/Drug/RxnormIDType"), "")
            ' An absent onset becomes the bare word null so the SQL sets a real NULL. Any other
            ' value is cut to its first ten characters, for example yyyy-MM-ddTHH:mm:ss becomes
            ' 'yyyy-MM-dd' with the quotes.
            If patientAllergy.onsetDate = "" Then
                patientAllergy.onsetDate = "null"
            Else
                ' ToCharArray(0, 10) throws on a non-empty onset shorter than ten characters, and
                ' that exception leaves the method.
                patientAllergy.onsetDate = "'" + FixQuotesForSql(New String(patientAllergy.onsetDate.ToCharArray(0, 10))) + "'"
            End If
            patientAllergyList.Add(patientAllergy)
        Next

        Return patientAllergyList
    End Function

    ''' <summary>
    ''' Builds one PatientMedication per MedicationList/Medication element, in the same way as
    ''' populateAllergyObject. Strength is split into number and unit, and startDate and stopDate
    ''' are rewritten as SQL literals for insertObjectToDB. status is derived here from the dates,
    ''' not read from the XML.
    ''' </summary>
    Public Function populateMedicationObject(ByVal responseXML As XmlDocument) As ArrayList
        Dim patientMedicationList As New ArrayList
        Dim sCommand As String
        Dim medicationNodeList As XmlNodeList = responseXML.SelectNodes("RCExtResponse/Response/MedicationList/Medication")
        sCommand = ifNodeIncluded(responseXML.SelectSingleNode("RCExtResponse/Request/Command"), "")

        For Each _node As XmlNode In medicationNodeList
            Dim patientMedication As New PatientMedication
            patientMedication.command = sCommand

            patientMedication.deleted = ifNodeIncluded(_node.SelectSingleNode("Deleted"), "")
            patientMedication.dose = ifNodeIncluded(_node.SelectSingleNode("Sig/Dose"), "")
            patientMedication.doseOther = ifNodeIncluded(_node.SelectSingleNode("Sig/DoseOther"), "")
            patientMedication.doseTiming = ifNodeIncluded(_node.SelectSingleNode("Sig/DoseTiming"), "")
            patientMedication.doseUnit = ifNodeIncluded(_node.SelectSingleNode("Sig/DoseUnit"), "")
            patientMedication.drugBrandName = ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/BrandName"), "")
            patientMedication.drugFDBID = ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/FirstDataBankMedID"), "")
            ' A missing Form element yields the literal text Form rather than an empty string;
            ' updateRX uses the same default.
            patientMedication.drugForm = ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/Form"), "Form")
            patientMedication.drugGenericName = ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/GenericName"), "")
            patientMedication.drugNDCID = GetSingleNDC(ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/NDCID"), ""))
            patientMedication.drugRcopiaID = ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/RcopiaID"), "")

            patientMedication.drugStrength = ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/Strength"), "")
            ' splitUnits traces like this: a Strength of "0.5 mg/ml" gives drugStrength "0.5". The
            ' Strength node is read again on the next line for the unit, because drugStrength has
            ' already been overwritten.
            patientMedication.drugStrength = splitUnits(patientMedication.drugStrength, 1)

            ' The same "0.5 mg/ml" gives the unit "mg/ml", since / counts as punctuation and the
            ' space is dropped.
            patientMedication.drugStrengthUnit = splitUnits(ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/Strength"), ""), 2)
            patientMedication.duration = ifNodeIncluded(_node.SelectSingleNode("Sig/Duration"), "")
            patientMedication.fillDate = ifNodeIncluded(_node.SelectSingleNode("FillDate"), "")
            patientMedication.lastModifiedBy = ifNodeIncluded(_node.SelectSingleNode("LastModifiedBy"), "")
            patientMedication.lastModifiedDate = ifNodeIncluded(_node.SelectSingleNode("LastModifiedDate"), "")
            patientMedication.medRcopiaID = ifNodeIncluded(_node.SelectSingleNode("RcopiaID"), "")

            patientMedication.otherNotes = ifNodeIncluded(_node.SelectSingleNode("Sig/OtherNotes"), "")

            patientMedication.patientExternalID = ifNodeIncluded(_node.SelectSingleNode("Patient/ExternalID"), "")
            patientMedication.patientFirstName = ifNodeIncluded(_node.SelectSingleNode("Patient/FirstName"), "")
            patientMedication.patientLastName = ifNodeIncluded(_node.SelectSingleNode("Patient/LastName"), "")
            patientMedication.patientMiddleName = ifNodeIncluded(_node.SelectSingleNode("Patient/MiddleName"), "")
            patientMedication.patientNotes = ifNodeIncluded(_node.SelectSingleNode("Sig/PatientNotes"), "")
            patientMedication.patientRcopiaID = ifNodeIncluded(_node.SelectSingleNode("Patient/RcopiaID"), "")
            patientMedication.quantity = ifNodeIncluded(_node.SelectSingleNode("Sig/Quantity"), "")
            patientMedication.quantityUnit = ifNodeIncluded(_node.SelectSingleNode("Sig/QuantityUnit"), "")
            patientMedication.refills = ifNodeIncluded(_node.SelectSingleNode("Sig/Refills"), "")
            patientMedication.route = ifNodeIncluded(_node.SelectSingleNode("Sig/Route"), "")
            patientMedication.sigChangedDate = ifNodeIncluded(_node.SelectSingleNode("SigChangedDate"), "")
            patientMedication.startDate = ifNodeIncluded(_node.SelectSingleNode("StartDate"), "")
            patientMedication.stopDate = ifNodeIncluded(_node.SelectSingleNode("StopDate"), "")
            patientMedication.stopReason = ifNodeIncluded(_node.SelectSingleNode("StopReason"), "")
            patientMedication.substitutionPermitted = ifNodeIncluded(_node.SelectSingleNode("Sig/SubstitutionPermitted"), "")
            patientMedication.RxNormID = ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/RxnormID"), "")
            patientMedication.RxnormIDType = ifNodeIncluded(_node.SelectSingleNode("Sig/Drug/RxnormIDType"), "")
            patientMedication.Comments = ifNodeIncluded(_node.SelectSingleNode("Sig/Comments"), "")


            ' Status starts as Active whether or not a start date exists. The stop-date test below
            ' is the only thing that makes it InActive.
            If patientMedication.startDate = "" Then
                patientMedication.startDate = "null"
                patientMedication.status = "Active"
            Else
                patientMedication.startDate = "'" + FixQuotesForSql(New String(patientMedication.startDate.ToCharArray(0, 10))) + "'"
                patientMedication.status = "Active"
            End If
            ' Any non-empty stop date, even one in the future, marks the medication InActive. Both
            ' dates use the ten-character quoted literal or null, and a value shorter than ten
            ' characters throws.
            If patientMedication.stopDate = "" Then
                patientMedication.stopDate = "null"
            Else
                patientMedication.stopDate = "'" + FixQuotesForSql(New String(patientMedication.stopDate.ToCharArray(0, 10))) + "'"
                patientMedication.status = "InActive"
            End If
            patientMedicationList.Add(patientMedication)
        Next

        Return patientMedicationList
    End Function

    ''' <summary>
    ''' type 1 expects PatientAllergy items and type 2 expects PatientMedication items; any other
    ''' type writes nothing and returns True. Each item becomes its own SQL batch that upserts by
    ''' rcopia_id and writes an audit_log row. A failing item is logged together with the whole
    ''' response and its SQL, shown to the user, and then skipped, so the loop carries on. The
    ''' result is False if at least one item failed.
    ''' </summary>
    Public Function insertObjectToDB(ByRef updateList As ArrayList, ByVal type As Integer, ByVal responseXML As XmlDocument) As Boolean
        Dim Command As String
        ' Captured once, so every audit row and hash in one call share the same minute, formatted
        ' yyyyMMddHHmm for the hash and yyyy-MM-dd HH:mm for computer_dt.
        Dim rtdate As Date = Now()
        Dim rtdate2, dateString2 As String
        ' Screen id written into audit_log.screen_id. The medication delete path passes the same
        ' value as the number 220 to AuditInsert.
        Dim sTable As String = "220"
        Dim PatientID As String = gnCurrentPatientId.ToString
        Dim CaseID As String = "0"
        Dim VisitID As String = "0"
        Dim sDateStr As String = ""
        Dim sMonth As String = ""
        Dim strChartDate As String = ""
        Dim sType As String = "patient"
        Dim sVisits As String = ""
        ' Assigning the function name sets the default result, and the Catch blocks below only
        ' ever lower it to False.
        insertObjectToDB = True

        If type = 1 Then
            Dim updatePA As PatientAllergy
            For Each updatePA In updateList

                ' The key is fetched before the batch decides between UPDATE and INSERT, and only
                ' the INSERT branch uses it.
                Dim sIDHolder = (GetKey("patient_medication_allergy", "medication_allergy_id")).ToString
                Dim Command1 As String

                ' The server-side IF EXISTS on rcopia_id picks the branch. An existing row is
                ' updated and audited with action M. Otherwise a row is inserted under
                ' patientExternalID and audited with action C. closed_dt = isnull(closed_dt,
                ' nullif(closedDate, '')) keeps any earlier close date, and it sets one only for
                ' InActive items that have no close date yet. The audit hash is CreateHash over
                ' the concatenated audit fields plus the minute stamp.
                Command1 = "IF EXISTS (SELECT * FROM patient_medication_allergy WHERE rcopia_id = '" & FixQuotesForSql(updatePA.allergyRcopiaID) & "') BEGIN " & _
                                    "UPDATE patient_medication_allergy SET medication = '" & FixQuotesForSql(updatePA.allergenName) & "', reaction = '" & FixQuotesForSql(updatePA.reaction) & "', effective_dt = " & updatePA.onsetDate & _
                                    ", status = '" & updatePA.status & "', closed_dt = isnull(closed_dt, nullif('" & updatePA.closedDate & "',''))" & _
                                    ", fdb_code='" & FixQuotesForSql(updatePA.drugFDBID) & "', fdb_group_code = '" & FixQuotesForSql(updatePA.drugGroupFBD) & "', fdb_group_cross_code ='" & FixQuotesForSql(updatePA.drugGroupCrossFDB) & _
                                    "', ndc_code = '" & FixQuotesForSql(updatePA.drugNDCID) & "', rxcui = '" & FixQuotesForSql(updatePA.RxNormID) & _
                                    "' WHERE rcopia_id = '" & FixQuotesForSql(updatePA.allergyRcopiaID) & "'" & _
                                    "; insert into audit_log(screen_id,patient_id,case_id,visit_id,original_version,current_version,create_dt,create_employee_id,table_name, column_name, action, hash_value, computer_dt) values ('" & sTable & "', '" & PatientID & "', '" & CaseID & "', '" & VisitID & _
                                     "', '" & FixQuotesForSql("Update Allergy - " & updatePA.allergenName.ToString) & "', '" & FixQuotesForSql("") & "', " & "dbo.offsetdate(" & gTimeOffset.ToString & _
                                    "), '" & gnEmployeeId.ToString() & "', '" & FixQuotesForSql(sType) & "', '" & FixQuotesForSql("Update Allergy") & "', '" & FixQuotesForSql("M") & "', '" & CreateHash(sTable & PatientID & CaseID & VisitID & "Update Allergy - " & updatePA.allergenName.ToString & "" & gnEmployeeId.ToString() & sType & "Update AllergyM" & rtdate.ToString("yyyyMMddHHmm")) & "', '" & rtdate.ToString("yyyy-MM-dd HH:mm") & "' )" & _
                                    "END ELSE " & _
                                    "BEGIN INSERT INTO patient_medication_allergy (patient_id, medication_allergy_id, medication, reaction, effective_dt, status, rcopia_id, fdb_code, fdb_group_code, fdb_group_cross_code, snomed_code, create_dt, ndc_code, rxcui, rxnorm_id, rxnorm_id_type) " & _
                                    "VALUES ('" & FixQuotesForSql(updatePA.patientExternalID) & "', '" & sIDHolder & "', '" & FixQuotesForSql(updatePA.allergenName) & "', '" & FixQuotesForSql(updatePA.reaction) & "', " & updatePA.onsetDate & ", '" & updatePA.status & "', '" & FixQuotesForSql(updatePA.allergyRcopiaID) & "', '" & FixQuotesForSql(updatePA.drugFDBID) & "', '" & FixQuotesForSql(updatePA.drugGroupFBD) & _
                                    "', '" & FixQuotesForSql(updatePA.drugGroupCrossFDB) & "', '" & snomedCode & "', " & "dbo.offsetdate(" & gTimeOffset.ToString & "),'" & FixQuotesForSql(updatePA.drugNDCID) & "', '" & FixQuotesForSql(updatePA.RxNormID) & "', '" & FixQuotesForSql(updatePA.RxNormID) & "', '" & FixQuotesForSql(updatePA.RxnormIDType) & "'); " & _
                                    "insert into audit_log(screen_id,patient_id,case_id,visit_id,original_version,current_version,create_dt,create_employee_id,table_name, column_name, action, hash_value, computer_dt) values ('" & sTable & "', '" & PatientID & "', '" & CaseID & "', '" & VisitID & _
                                     "', '" & FixQuotesForSql("Added Allergy - " & updatePA.allergenName.ToString) & "', '" & FixQuotesForSql("") & "', " & "dbo.offsetdate(" & gTimeOffset.ToString & "), '" & gnEmployeeId.ToString() & "', '" & FixQuotesForSql("patient") & "', '" & FixQuotesForSql("Add Allergy") & "', '" & FixQuotesForSql("C") & "', '" & CreateHash(sTable & PatientID & CaseID & VisitID & "Added Allergy - " & updatePA.allergenName.ToString & "" & gnEmployeeId.ToString() & sType & "Add AllergyC" & rtdate.ToString("yyyyMMddHHmm")) & "', '" & rtdate.ToString("yyyy-MM-dd HH:mm") & "' )" & _
                                   "END"

                ' Each item runs in its own Try, so one bad allergy does not stop the ones after
                ' it.
                Try
                    dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, Command1)
                Catch ex As Exception
                    LogErrorToFile("Error Inserting Rcopia allergy update: " & vbCrLf & _
                    responseXML.InnerXml & vbCrLf & Command1 & ex.ToString() & vbCrLf & "----------------------------------------------------------")
                    MessageBox.Show("Error retreiving information from Rcopia, please contact support", "Error")
                    insertObjectToDB = False
                End Try
            Next
        ElseIf type = 2 Then

            ' Because MedicationTable is a field, this switch also changes which table later calls
            ' and updateRX use.
            If MedicationsAdministered Then
                MedicationTable = "patient_meds_administered"
            End If

            Dim updatePM As PatientMedication
            For Each updatePM In updateList

                ' Recorded before the deleted check, so a deleted item can also become the one
                ' that updatePatientAllMed sends a deletion for.
                LastRcopiaId = updatePM.medRcopiaID
                LastNDCId = updatePM.drugNDCID
                LastBrandName = updatePM.drugBrandName
                ' The delete targets patient_medications by rcopia_id whatever MedicationTable
                ' holds. AuditInsert runs immediately, before the DELETE statement executes in the
                ' Try below, so the audit entry exists even if the delete fails.
                If updatePM.deleted = "y" Then
                    Command = "DELETE FROM patient_medications WHERE rcopia_id = '" & FixQuotesForSql(updatePM.medRcopiaID) & "'"
                    AuditInsert(220, gnCurrentPatientId, 0, 0, "Delete Medication - " & updatePM.drugBrandName.ToString, "", "patient", "Delete Medication", "D")
                Else
                    ' Two keys are fetched for each item: one for the patient table row and one
                    ' for a possible medications lookup row. Each is used only if its INSERT
                    ' branch runs.
                    Dim sIDHolder = CStr(GetKey(MedicationTable, "medications_id"))
                    Dim sIDHolder2 = CStr(GetKey("medications", "medications_id"))


                    ' The upsert works like the allergy batch but on MedicationTable. The UPDATE
                    ' branch rewrites dates and status every time and leaves route untouched,
                    ' because only the INSERT branch writes route. rxcui and rxnorm_id both
                    ' receive RxNormID.
                    Command = "IF EXISTS (SELECT * FROM " & MedicationTable & " WHERE rcopia_id = '" & FixQuotesForSql(updatePM.medRcopiaID) & "') BEGIN " & _
                    "UPDATE " & MedicationTable & " SET medication = '" & FixQuotesForSql(updatePM.drugBrandName) & "', generic_name = '" & FixQuotesForSql(updatePM.drugGenericName) & "', dose = '" & FixQuotesForSql(updatePM.dose) & "', dose_unit = '" & FixQuotesForSql(updatePM.doseUnit) & _
                        "', form = '" & FixQuotesForSql(updatePM.drugForm) & "', frequency = '" & FixQuotesForSql(updatePM.doseTiming) & "', effective_dt = " & updatePM.startDate & ", closed_dt = " & updatePM.stopDate & ", status ='" & updatePM.status & "', fdb_code = '" & FixQuotesForSql(updatePM.drugFDBID) & "', strength_value = '" & FixQuotesForSql(updatePM.drugStrength) & "', strength_unit = '" & FixQuotesForSql(updatePM.drugStrengthUnit) & _
                        "', quantity = '" & FixQuotesForSql(updatePM.quantity) & "', quantity_unit = '" & FixQuotesForSql(updatePM.quantityUnit) & "', ndc_code = '" & FixQuotesForSql(updatePM.drugNDCID) & "', rxcui = '" & FixQuotesForSql(updatePM.RxNormID) & "', rxnorm_id = '" & FixQuotesForSql(updatePM.RxNormID) & "', rxnorm_id_type = '" & FixQuotesForSql(updatePM.RxnormIDType) & "', other_notes = '" & FixQuotesForSql(updatePM.otherNotes) & _
                        "', patient_notes = '" & FixQuotesForSql(updatePM.patientNotes) & "', comments = '" & FixQuotesForSql(updatePM.Comments) & "', refills = '" & FixQuotesForSql(updatePM.refills) & _
                        "'WHERE rcopia_id = '" & FixQuotesForSql(updatePM.medRcopiaID) & "'" & _
                        "; insert into audit_log(screen_id,patient_id,case_id,visit_id,original_version,current_version,create_dt,create_employee_id,table_name, column_name, action, hash_value, computer_dt) values ('" & sTable & "', '" & PatientID & "', '" & CaseID & "', '" & VisitID & _
                        "', '" & FixQuotesForSql("Update Medication - " & updatePM.drugBrandName.ToString) & "', '" & FixQuotesForSql("") & "', " & "dbo.offsetdate(" & gTimeOffset.ToString & "), '" & gnEmployeeId.ToString() & "', '" & FixQuotesForSql("patient") & "', '" & FixQuotesForSql("Update Medication") & "', '" & FixQuotesForSql("M") & "', '" & CreateHash(sTable & PatientID & CaseID & VisitID & "Update Medication - " & updatePM.drugBrandName.ToString & "" & gnEmployeeId.ToString() & sType & "Update MedicationM" & rtdate.ToString("yyyyMMddHHmm")) & "', '" & rtdate.ToString("yyyy-MM-dd HH:mm") & "' )" & _
                    "END ELSE " & _
                        "BEGIN INSERT INTO " & MedicationTable & " (status, patient_id, medication, generic_name, route, dose, dose_unit, form, frequency, effective_dt, closed_dt, rcopia_id, medications_id, fdb_code, strength_value, strength_unit, quantity, quantity_unit, create_dt, ndc_code, rxcui, rxnorm_id, rxnorm_id_type, other_notes, patient_notes, comments, refills) " & _
                        "VALUES ('" & updatePM.status & "', '" & FixQuotesForSql(updatePM.patientExternalID) & "', '" & FixQuotesForSql(updatePM.drugBrandName) & "', '" & FixQuotesForSql(updatePM.drugGenericName) & "', '" & FixQuotesForSql(updatePM.route) & "', '" & FixQuotesForSql(updatePM.dose) & "', '" & FixQuotesForSql(updatePM.doseUnit) & "', '" & FixQuotesForSql(updatePM.drugForm) & "', '" & FixQuotesForSql(updatePM.doseTiming) & "', " & _
                        "" & updatePM.startDate & ", " & updatePM.stopDate & ", '" & FixQuotesForSql(updatePM.medRcopiaID) & "', '" & sIDHolder & "', '" & FixQuotesForSql(updatePM.drugFDBID) & "', '" & FixQuotesForSql(updatePM.drugStrength) & "', '" & FixQuotesForSql(updatePM.drugStrengthUnit) & "', '" & FixQuotesForSql(updatePM.quantity) & "', '" & FixQuotesForSql(updatePM.quantityUnit) & "', " & _
                        "" & "dbo.offsetdate(" & gTimeOffset.ToString & "), '" & FixQuotesForSql(updatePM.drugNDCID) & "', '" & FixQuotesForSql(updatePM.RxNormID) & "', '" & FixQuotesForSql(updatePM.RxNormID) & "', '" & FixQuotesForSql(updatePM.RxnormIDType) & "', '" & FixQuotesForSql(updatePM.otherNotes) & "', '" & FixQuotesForSql(updatePM.patientNotes) & "', '" & FixQuotesForSql(updatePM.Comments) & "','" & FixQuotesForSql(updatePM.refills) & "' ); " & _
                         "insert into audit_log(screen_id,patient_id,case_id,visit_id,original_version,current_version,create_dt,create_employee_id,table_name, column_name, action, hash_value, computer_dt) values ('" & sTable & "', '" & PatientID & "', '" & CaseID & "', '" & VisitID & _
                        "', '" & FixQuotesForSql("Add Medication - " & updatePM.drugBrandName.ToString) & "', '" & FixQuotesForSql("") & "', " & "dbo.offsetdate(" & gTimeOffset.ToString & "), '" & gnEmployeeId.ToString() & "', '" & FixQuotesForSql("patient") & "', '" & FixQuotesForSql("Add Medication") & "', '" & FixQuotesForSql("C") & "', '" & CreateHash(sTable & PatientID & CaseID & VisitID & "Add Medication - " & updatePM.drugBrandName.ToString & "" & gnEmployeeId.ToString() & sType & "Add MedicationC" & rtdate.ToString("yyyyMMddHHmm")) & "', '" & rtdate.ToString("yyyy-MM-dd HH:mm") & "' )" & _
                    "END"
                    ' Appended after the upsert in the same batch, it adds the brand name to the
                    ' medications lookup with the pre-fetched key when no row has exactly that
                    ' name.
                    Command = Command & " if not exists (select * from medications where medication = '" & FixQuotesForSql(updatePM.drugBrandName) & "')begin " & "   insert into medications (medications_id, medication, status) values (" & sIDHolder2.ToString & ", '" & FixQuotesForSql(updatePM.drugBrandName) & "', 'Active')end "
                End If
                ' A failure rolls back nothing already committed by earlier items; it only marks
                ' the overall result False.
                Try
                    dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, Command)
                Catch ex As Exception
                    LogErrorToFile("Error Inserting Rcopia medication update: " & vbCrLf & _
                    responseXML.InnerXml & vbCrLf & Command & vbCrLf & ex.ToString() & vbCrLf & "----------------------------------------------------------")
                    MessageBox.Show("Error retreiving information from Rcopia, please contact support", "Error")
                    insertObjectToDB = False
                End Try
            Next
        End If

    End Function

    ''' <summary>
    ''' URL-encodes the whole XML before adding the xml= field name, so characters such as &amp; and
    ''' + inside values survive form decoding on the server. rcopiaPostWrapper itself sends its
    ''' argument as given.
    ''' </summary>
    Public Function rcopiaPostWrapper2(ByVal requestURL As String, ByVal requestXml As String, ByVal urlType As Integer) As XmlDocument
        Dim sEncodedRequestXml As String = System.Web.HttpUtility.UrlEncode(requestXml)

        Return Me.rcopiaPostWrapper(requestURL, "xml=" + sEncodedRequestXml, urlType)

    End Function

    ''' <summary>
    ''' Posts with retries enabled and returns whatever getPostResponse produced, which is an empty
    ''' document when every attempt failed. urlType is not read here. When gRcopiaDebug is set, the
    ''' request is logged with the vendor password masked and the response is logged raw.
    ''' </summary>
    Public Function rcopiaPostWrapper(ByVal requestURL As String, ByVal requestXml As String, ByVal urlType As Integer) As XmlDocument
        Dim responseXml As New XmlDocument()

        If gRcopiaDebug Then
            LogErrorToFile("REQUEST: " & MaskSecret(requestXml))
        End If

        responseXml = getPostResponse(requestURL, requestXml, True)

        If gRcopiaDebug Then
            LogErrorToFile("RESPONSE: " & responseXml.InnerXml())
        End If

        If responseXml.HasChildNodes Then
            Return responseXml
        Else
            Return responseXml
        End If
    End Function

    ' Hides the vendor password in text that is written to the log
    Private Function MaskSecret(ByVal sText As String) As String
        ' Both the plain and the URL-encoded password are replaced because payloads reach logging
        ' both raw and encoded through rcopiaPostWrapper2.
        Dim sMasked As String = sText
        ' An empty or null key skips masking, since String.Replace throws when the text to find is
        ' empty.
        If Not String.IsNullOrEmpty(sMasked) AndAlso Not String.IsNullOrEmpty(gRcopiaSecretKey) Then
            sMasked = sMasked.Replace(gRcopiaSecretKey, "********")
            sMasked = sMasked.Replace(System.Web.HttpUtility.UrlEncode(gRcopiaSecretKey), "********")
        End If
        Return sMasked
    End Function

    Public Function setANSTimeStamp() As Boolean
        Dim WebQueryDateVariable As Date = New Date()
        WebQueryDateVariable = Date.Now
        ' No WHERE clause, so every MU_setup row gets the stamp. Date.ToString uses the current
        ' culture, so the SQL text depends on workstation settings.
        Dim sSQLforANSTimeStamp As String = "UPDATE MU_setup SET rcopia_ans_workflow_dt = '" & WebQueryDateVariable.ToString & "'"
        Try
            dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSQLforANSTimeStamp)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Uploads the patient first, then fetches prescriptions changed since last_rx_update and
    ''' upserts or deletes each one in patient_prescriptions by rcopia_id. The stamp query and the
    ''' request use gnCurrentPatientId, while writes use pID, so both must name the same patient.
    ''' The first failing statement returns False with the stamp unchanged. The stamp moves only
    ''' after at least one prescription was processed without error.
    ''' </summary>
    Public Function updateRX(ByVal pID As Integer) As Boolean
        Dim actionMade As Boolean = False
        Dim sCreatedDate As String
        Dim sStartDate As String
        Dim sStopDate As String
        Dim sStatus As String
        Dim sSQLConnect As String
        Dim sStrengthValue As String
        Dim sStrengthUnit As String

        ' The upload result is not checked, so a failed upload shows its own message and the fetch
        ' still goes ahead.
        uploadPatientRcopia(pID)

        Dim sSQLforLastRXUpdate As String
        Dim daLastRXUpdate As DateTime
        Dim sLastRXUpdate As String
        sSQLforLastRXUpdate = "SELECT last_rx_update FROM patient WHERE patient_id = '" & gnCurrentPatientId.ToString & "'"
        Dim objRXSDR As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQLforLastRXUpdate)
        objRXSDR.Read()
        daLastRXUpdate = dtNullToEmpty(objRXSDR.GetValue(0))
        If Not objRXSDR.IsDBNull(0) Then
            sLastRXUpdate = daLastRXUpdate.ToString("G", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        Else
            sLastRXUpdate = ""
        End If
        objRXSDR.Close()
        sSQLConnect = ""

        Dim sBodyRx As String = "<Request><Command>update_prescription</Command><LastUpdateDate>" & sLastRXUpdate & "</LastUpdateDate><Patient><ExternalID>" & gnCurrentPatientId.ToString & "</ExternalID></Patient><Status>all</Status></Request>"

        Dim sRequestXmlRx As String = "<?xml version=""1.0"" encoding=""UTF-8""?><RCExtRequest version = ""2.35""><TraceInformation><RequestMessageID>patienttrace1234</RequestMessageID></TraceInformation><Caller><VendorName>" & gRcopiaPatientSystemName & "</VendorName><VendorPassword>" & gRcopiaSecretKey & "</VendorPassword><Application>" & gRcopiaApp & "</Application><Version>1.0</Version><PracticeName>" & gRcopiaPracticeName & "</PracticeName><Station>" & gComputerName & "</Station></Caller><SystemName>" & gRcopiaPortalSystemName & "</SystemName><RcopiaPracticeUsername>" & gRcopiaPracticeUserName & "</RcopiaPracticeUsername>" & sBodyRx & "</RCExtRequest>"

        ' urlType 2 is passed, but rcopiaPostWrapper does not read it, so the request is the same
        ' as in the other download calls. The request also asks for Status all.
        Dim bodyRxresponse As XmlDocument = rcopiaPostWrapper(gRcopiaDownloadURL, "xml=" & sRequestXmlRx, 2)

        If Not responseISOK(bodyRxresponse) Then
            MessageBox.Show("And error has occured with Rcopia")
            Return False
        Else
            Dim xNodeList As XmlNodeList
            xNodeList = bodyRxresponse.SelectNodes("RCExtResponse/Response/PrescriptionList/Prescription")
            Dim singlePrescripion As XmlNode
            For Each singlePrescripion In xNodeList
                actionMade = True
                ' Substring(0, 16) keeps the date plus hours and minutes. A missing or shorter
                ' CreatedDate throws here, outside the Try, and the exception reaches the caller.
                sCreatedDate = FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("CreatedDate"), "").Substring(0, 16))
                ' Only an explicit Deleted value of n upserts. Any other value, including a
                ' missing element, takes the delete path.
                If ifNodeIncluded(singlePrescripion.SelectSingleNode("Deleted"), "") = "n" Then
                    sStartDate = ifNodeIncluded(singlePrescripion.SelectSingleNode("StartDate"), "")
                    sStopDate = ifNodeIncluded(singlePrescripion.SelectSingleNode("StopDate"), "")

                    ' Both keys are fetched for every kept prescription. Only sMedications_id is
                    ' used, for the lookup-table insert.
                    Dim sMedications_id2 = GetKey(MedicationTable, "medications_id").ToString
                    Dim sMedications_id = GetKey("medications", "medications_id").ToString

                    ' The dates and status follow the same rules as populateMedicationObject:
                    ' ten-character quoted literals or null, with InActive only when a stop date
                    ' is present.
                    If sStartDate = "" Then
                        sStartDate = "null"
                        sStatus = "Active"
                    Else
                        sStartDate = "'" + FixQuotesForSql(New String(sStartDate.ToCharArray(0, 10))) + "'"
                        sStatus = "Active"
                    End If
                    If sStopDate = "" Then
                        sStopDate = "null"
                    Else
                        sStopDate = "'" + FixQuotesForSql(New String(sStopDate.ToCharArray(0, 10))) + "'"
                        sStatus = "InActive"
                    End If

                    sStrengthValue = ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/Strength"), "")
                    sStrengthValue = splitUnits(sStrengthValue, 1)
                    sStrengthUnit = splitUnits(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/Strength"), ""), 2)

                    ' The patient's formulary is read into a T-SQL variable once per batch so the
                    ' UPDATE and INSERT both copy it, and a NULL becomes an empty string.
                    sSQLConnect = "     declare @sFormulary varchar(3) "
                    sSQLConnect += "    select @sFormulary = formulary from patient where patient_id = " & pID.ToString
                    sSQLConnect += "    if @sFormulary is null select @sFormulary = '' "

                    ' The whole upsert is built as one batch, so the IF EXISTS test and the write
                    ' run together in one round trip.
                    sSQLConnect += "    IF EXISTS (SELECT * FROM patient_prescriptions WHERE rcopia_id = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("RcopiaID"), "")) & "')"
                    sSQLConnect += "        BEGIN"

                    sSQLConnect += "            UPDATE patient_prescriptions"
                    sSQLConnect += "                SET provider = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Provider/Username"), "")) & "',"
                    sSQLConnect += "                created_dt = '" & sCreatedDate & "',"
                    sSQLConnect += "                electronic = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Pharmacy/Electronic"), "")) & "',"
                    sSQLConnect += "                send_method = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("SendMethod"), "")) & "',"
                    sSQLConnect += "                completion_action = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("CompletionAction"), "")) & "',"
                    sSQLConnect += "                formulary = @sformulary, "
                    sSQLConnect += "medication = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/BrandName"), "")) & "', generic_name = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/GenericName"), "")) & "', dose = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Dose"), "")) & "', dose_unit = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/DoseUnit"), ""))
                    sSQLConnect += "', form = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/Form"), "Form")) & "', frequency = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/DoseTiming"), ""))
                    sSQLConnect += "', effective_dt = " & sStartDate & ", closed_dt = " & sStopDate & ", status ='" & sStatus
                    sSQLConnect += "', fdb_code = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/FirstDataBankMedID"), ""))
                    sSQLConnect += "', strength_value = '" & FixQuotesForSql(sStrengthValue) & "', strength_unit = '" & FixQuotesForSql(sStrengthUnit) & "', quantity = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Quantity"), ""))
                    sSQLConnect += "', quantity_unit = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/QuantityUnit"), "")) & "', ndc_code = '" & FixQuotesForSql(GetSingleNDC(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/NDCID"), "")))
                    sSQLConnect += "', rxcui = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/RxnormID"), ""))
                    sSQLConnect += "', rxnorm_id = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/RxnormID"), ""))
                    sSQLConnect += "', rxnorm_id_type = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/RxnormIDType"), ""))
                    sSQLConnect += "', other_notes = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/OtherNotes"), "")) & "', patient_notes = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/PatientNotes"), "")) & "', comments = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Comments"), "")) & "', refills = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Refills"), "")) & "'"

                    sSQLConnect += "                WHERE rcopia_id = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("RcopiaID"), "")) & "'"
                    sSQLConnect += "        END"
                    sSQLConnect += "    ELSE"
                    ' The INSERT lists route, which the UPDATE branch above never sets.
                    sSQLConnect += "        INSERT INTO patient_prescriptions(rcopia_id, patient_id, provider, created_dt, electronic, send_method, completion_action, formulary,status, medication, generic_name, route, dose, dose_unit, form, frequency, effective_dt, closed_dt, fdb_code, strength_value, strength_unit, quantity, quantity_unit, create_dt, ndc_code, rxcui, rxnorm_id, rxnorm_id_type, other_notes, patient_notes, comments, refills)"
                    sSQLConnect += "        VALUES ('" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("RcopiaID"), "")) & "',"
                    sSQLConnect += "        '" & pID.ToString & "',"
                    sSQLConnect += "        '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Provider/Username"), "")) & "',"
                    sSQLConnect += "        '" & sCreatedDate & "',"
                    sSQLConnect += "        '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Pharmacy/Electronic"), "")) & "',"
                    sSQLConnect += "        '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("SendMethod"), "")) & "',"
                    sSQLConnect += "        '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("CompletionAction"), "")) & "', @sFormulary, "
                    sSQLConnect += "'" & sStatus & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/BrandName"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/GenericName"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Route"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Dose"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/DoseUnit"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/Form"), "Form")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/DoseTiming"), "")) & "', " & sStartDate & ", " & sStopDate & ", '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/FirstDataBankMedID"), "")) & "', '" & FixQuotesForSql(sStrengthValue) & _
                    "', '" & FixQuotesForSql(sStrengthUnit) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Quantity"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/QuantityUnit"), "")) & "', dbo.offsetdate(" & gTimeOffset.ToString & "), '" & FixQuotesForSql(GetSingleNDC(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/NDCID"), ""))) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/RxnormID"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/RxnormID"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/RxnormIDType"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/OtherNotes"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/PatientNotes"), "")) & "', '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Comments"), "")) & "','" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Refills"), "")) & "'"
                    sSQLConnect += ")"
                    ' The brand name is added to the medications lookup table when no row has
                    ' exactly that name, using the same pattern as insertObjectToDB.
                    sSQLConnect = sSQLConnect & " if not exists (select * from medications where medication = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/BrandName"), "")) & "')begin " & "   insert into medications (medications_id, medication, status) values (" & sMedications_id.ToString & ", '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("Sig/Drug/BrandName"), "")) & "', 'Active')end "
                Else
                    ' IF RX IS DELETED
                    sSQLConnect = "    DELETE FROM patient_prescriptions"
                    ' The delete is limited to rows with both this rcopia_id and this pID.
                    sSQLConnect += "    WHERE rcopia_id = '" & FixQuotesForSql(ifNodeIncluded(singlePrescripion.SelectSingleNode("RcopiaID"), "")) & "'"
                    sSQLConnect += "    AND "
                    sSQLConnect += "    patient_id = '" & pID.ToString & "'"
                End If
                ' Unlike insertObjectToDB, the first failure ends the whole loop and returns
                ' False, and items after it are not written.
                Try
                    dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSQLConnect)
                Catch ex As Exception
                    MessageBox.Show("Error inserting RX's")
                    Return False
                End Try
            Next
            ' actionMade is set for every prescription element, so an empty list leaves
            ' last_rx_update untouched.
            If actionMade Then
                updateLastUpdate(gnCurrentPatientId, bodyRxresponse, 3)
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Keeps the nkda placeholder allergy in line with the patient's other allergies. Any other
    ''' Active allergy sets the placeholder InActive. Otherwise an existing placeholder is
    ''' reactivated. If there is no placeholder, one is inserted only when the patient already has
    ''' an InActive allergy, so a patient with no allergy rows gets no placeholder. No value is
    ''' returned explicitly, so the result is False.
    ''' </summary>
    Public Function clearNKDA(ByVal pID As Integer) As Boolean
        ' The key is fetched before the SQL runs, and only the innermost insert uses it.
        Dim sIDHolder As String = GetKey("patient_medication_allergy", "medication_allergy_id").ToString
        Dim sSQL As String
        ' The medication != 'nkda' test is what stops the placeholder from counting as a real
        ' allergy that would deactivate itself.
        sSQL = "        IF EXISTS( SELECT * FROM patient_medication_allergy WHERE patient_id=" & pID.ToString & " AND status='Active' AND medication != 'nkda') "
        sSQL += "        BEGIN"
        sSQL += "            UPDATE patient_medication_allergy SET status='InActive' WHERE patient_id = '" & pID.ToString & "' AND medication = 'nkda' "
        sSQL += "        END"
        sSQL += "        ELSE"
        sSQL += "        BEGIN "
        sSQL += "            if exists(select * from patient_medication_allergy WHERE patient_id=" & pID.ToString & " AND medication = 'nkda')"
        sSQL += "            begin "
        sSQL += "                UPDATE patient_medication_allergy SET status='Active' WHERE patient_id = '" & pID.ToString & "' AND medication = 'nkda'"
        sSQL += "            end "
        sSQL += "            else "
        sSQL += "            begin "
        sSQL += "                if exists (select * from patient_medication_allergy WHERE patient_id=" & pID.ToString & " AND status='InActive' ) "
        sSQL += "                begin "
        sSQL += "                    insert into patient_medication_allergy (patient_id, medication_allergy_id, medication, reaction, status, create_dt) values (" & pID.ToString & "," & sIDHolder.ToString & ",'nkda','','Active',dbo.offsetdate(" & gTimeOffset.ToString & "))"
        sSQL += "                end "
        sSQL += "            end "
        sSQL += "        END "
        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSQL)
    End Function

    ''' <summary>
    ''' Uses the same rule for the No Known Medications row in patient_medications. Any other
    ''' medication with no close date, or one after today, closes the placeholder with a fixed past
    ''' date. Otherwise an existing placeholder is reopened, or a new one is inserted. Unlike
    ''' clearNKDA, an insert happens even for a patient with no medication rows at all.
    ''' </summary>
    Public Function clearNKM(ByVal pID As Integer) As Boolean
        Dim sSQL As String
        ' closed_dt is compared with today's yyyy-MM-dd string, so a medication closed today no
        ' longer counts as open.
        sSQL = "     IF EXISTS (SELECT * FROM patient_medications WHERE patient_id = " & pID.ToString & " AND (closed_dt is null or closed_dt > '" & Today().ToString("u").Substring(0, 10) & "') AND medication != 'No Known Medications') "
        sSQL += "    BEGIN "
        sSQL += "        UPDATE patient_medications SET status = 'InActive', closed_dt = '1/1/2000' WHERE patient_id = " & pID.ToString & " AND medication = 'No Known Medications' "
        sSQL += "    END"
        sSQL += "    ELSE "
        sSQL += "        IF EXISTS (SELECT * FROM patient_medications WHERE patient_id = " & pID.ToString & " AND medication = 'No Known Medications') "
        sSQL += "        BEGIN "
        sSQL += "            UPDATE patient_medications SET status = 'Active', closed_dt = null WHERE medication = 'No Known Medications' AND patient_id = " & pID.ToString
        sSQL += "        END "
        sSQL += "        ELSE "
        sSQL += "        BEGIN "
        sSQL += "            DECLARE @nMedications_id int"
        ' The new medications_id is max + 1 across the whole table, not just this patient, or 1
        ' when the table is empty. This differs from the GetKey scheme used elsewhere.
        sSQL += "            SELECT @nMedications_id = max(medications_id)"
        sSQL += "            FROM patient_medications"
        sSQL += "                IF @nMedications_id is null"
        sSQL += "                    SELECT @nMedications_id = 1"
        sSQL += "                ELSE"
        sSQL += "                    SELECT @nMedications_id = @nMedications_id + 1"
        sSQL += "            INSERT INTO patient_medications(patient_id, medications_id, medication, dose, form, route, frequency, status, closed_dt)"
        sSQL += "            VALUES (" & pID.ToString & ", @nMedications_id, 'No Known Medications', '', '', '', '', 'Active', null)"
        sSQL += "        END"

        dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSQL)
    End Function

    ''' <summary>
    ''' ToCharArray(0, length) throws when length is larger than the string, and it throws on a
    ''' Nothing dT.
    ''' </summary>
    Public Function getFirstNCharsOfDate(ByVal dT As String, ByVal length As Integer) As String
        Dim sDate As String = New String(dT.ToCharArray(0, length))
        Return sDate
    End Function

    ''' <summary>
    ''' A missing element means node is Nothing, InnerText throws NullReferenceException and the
    ''' default is returned. Every optional XML field in this class relies on this. An element that
    ''' exists but is empty returns an empty string, not sDefault.
    ''' </summary>
    Public Function ifNodeIncluded(ByRef node As XmlNode, ByVal sDefault As String) As String
        Dim s As String
        Try
            s = node.InnerText
        Catch ex As Exception
            s = sDefault
        End Try
        Return s
    End Function

    ''' <summary>
    ''' Keeps the text before the first comma, for example "A,B,C" gives "A". Empty input or input
    ''' without a comma comes back unchanged.
    ''' </summary>
    Public Function GetSingleNDC(ByVal sNDC As String) As String

        Dim sOutput As String = sNDC
        If Not sNDC = "" Then
            Dim index As Integer = sNDC.IndexOf(",", 0)
            If Not index = -1 Then
                sOutput = sNDC.Substring(0, index)
            End If
        End If
        Return sOutput
    End Function

    ''' <summary>
    ''' Returns True when the patient row has a non-empty rcopia_id, which uploadPatientRcopia
    ''' writes. The reader is closed on both paths, and a missing patient row makes the column read
    ''' fail.
    ''' </summary>
    Public Function patientExistsRcopia(ByVal patientID As Integer) As Boolean
        Dim sSQL As String = "SELECT rcopia_id FROM Patient WHERE patient_id = '" & patientID.ToString & "'"
        Dim objPatID As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        objPatID.Read()
        If sNullToEmpty(objPatID("rcopia_id")) = "" Then
            objPatID.Close()
            Return False
        Else
            objPatID.Close()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Adds the xml= field name and delegates to getPostResponse with the caller's retry flag.
    ''' </summary>
    Public Function getPostResponse2(ByVal requestURL As String, ByVal requestXml As String, ByVal recursive As Boolean) As XmlDocument
        Dim sEncodedRequestXml As String = System.Web.HttpUtility.UrlEncode(requestXml)

        Return Me.getPostResponse(requestURL, "xml=" + requestXml, recursive)
    End Function

    ''' <summary>
    ''' Sends requestXml as a UTF-8, form-urlencoded POST body with no proxy and parses the reply as
    ''' XML. An empty URL is logged and an empty document is returned without any attempt. With
    ''' recursive True, a failure triggers up to two more attempts with recursive False. At most
    ''' three posts are made, and the retries never nest.
    ''' </summary>
    Public Function getPostResponse(ByVal requestURL As String, ByVal requestXml As String, ByVal recursive As Boolean) As XmlDocument

        Dim responseXml As New XmlDocument()
        If requestURL = "" Then
            LogErrorToFile("RCOPIA - POST Missing URL" & vbCrLf & "REQUEST XML: " & MaskSecret(requestXml.ToString) & vbCrLf & "----------------------------------------------------------")
            Return responseXml
        End If
        Try
            Dim post_data() As Byte
            ' Create the web request
            Dim requestOut As Net.WebRequest = Net.WebRequest.Create(requestURL)

            ' Set type to POST
            requestOut.Method = "POST"
            ' An empty proxy sends the request directly, ignoring any system proxy settings.
            requestOut.Proxy = System.Net.GlobalProxySelection.GetEmptyWebProxy()
            ' Create the data we want to send
            Dim stringData As String = requestXml

            ' ContentLength must be the byte count, which for non-ASCII text is larger than the
            ' string's character count.
            post_data = Text.Encoding.UTF8.GetBytes(stringData)

            ' Set the content type of the data being posted.
            requestOut.ContentType = "application/x-www-form-urlencoded"

            ' Set the content length of the string being posted.
            requestOut.ContentLength = post_data.Length

            Dim requestStream As IO.Stream = requestOut.GetRequestStream()
            requestStream.Write(post_data, 0, post_data.Length)
            requestStream.Close()

            Dim responseOut As Net.WebResponse = requestOut.GetResponse()
            requestStream = responseOut.GetResponseStream()

            Dim responseReader As IO.StreamReader = New IO.StreamReader(requestStream)

            Dim responseData As String

            responseData = responseReader.ReadToEnd()

            ' Clean up the streams.
            responseReader.Close()
            requestStream.Close()
            ' A reply that is not well-formed XML throws here and counts as a failed attempt, so
            ' it is retried like a network error.
            responseXml.LoadXml(responseData)
        Catch er As Exception
            LogErrorToFile("RCOPIA - POST Attempt Failure" & vbCrLf & "REQUEST URL: " & requestURL & vbCrLf & "REQUEST XML: " & MaskSecret(requestXml.ToString) & vbCrLf & "----------------------------------------------------------")

            ' error, retry
            If recursive Then
                ' Each retry returns as soon as it yields a document with child nodes. If both
                ' retries fail, execution falls through to return the empty document from the
                ' first attempt.
                Dim i As Integer = 0
                For i = 0 To 1
                    Dim x2 As New XmlDocument
                    x2 = getPostResponse(requestURL, requestXml, False)
                    If x2.HasChildNodes Then
                        i = 2
                        Return x2
                    End If
                Next i
            End If

        End Try

        ' An empty document here means every attempt failed. Callers detect that through
        ' responseISOK or HasChildNodes.
        Return responseXml

    End Function

    ''' <summary>
    ''' Reads the service address elements under RCExtResponse/Response and returns the one chosen
    ''' by address, using the index fields at the top of the class. Missing elements read as empty.
    ''' A Status other than ok, or an index outside 0 to 6, returns Nothing.
    ''' </summary>
    Public Function getURLFromANSResponse(ByRef xmlDoc As XmlDocument, ByVal address As Integer) As String
        Dim sIP, sStatus, sWebBrowser, sWinUpload, sWinDownload, sEngineDownload, sEngineUpload, sLinkUpload, sACLinkUpload, sACLinkDownload, sSphoneDownload, sSphoneBrowser As String
        sIP = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/ServerIPAddress"), "")
        sStatus = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/Status"), "")
        sWebBrowser = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/WebBrowserURL"), "")
        sWinUpload = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/WinUploadURL"), "")
        sWinDownload = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/WinDownloadURL"), "")
        sEngineUpload = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/EngineUploadURL"), "")
        sEngineDownload = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/EngineDownloadURL"), "")
        sLinkUpload = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/LinkUploadURL"), "")
        sACLinkUpload = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/ACLinkUploadURL"), "")
        sACLinkDownload = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/ACLinkDownloadURL"), "")
        sSphoneDownload = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/SphoneDownloadURL"), "")
        sSphoneBrowser = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/SphoneBrowserURL"), "")
        Dim RetURL As String
        ' Index 1 returns the Status text itself, which at this point can only be ok.
        If sStatus = "ok" Then
            Select Case address
                Case 0
                    RetURL = sIP
                Case 1
                    RetURL = sStatus
                Case 2
                    RetURL = sWebBrowser
                Case 3
                    RetURL = sWinUpload
                Case 4
                    RetURL = sWinDownload
                Case 5
                    RetURL = sEngineUpload
                Case 6
                    RetURL = sEngineDownload
            End Select
        End If
        Return RetURL
    End Function

    ''' <summary>
    ''' Copies the browser, upload and download URLs from the first MU_setup row into the globals
    ''' that every post in this class reads. An empty URL later makes getPostResponse log and return
    ''' an empty document. MU_setup must have a row, because Read's result is not checked.
    ''' </summary>
    Public Function getRcopiaURL(ByVal server As Integer, ByVal manual As Boolean) As Boolean
        Dim sSQLforTimeStamp As String = "SELECT rcopia_url_timestamp, rcopia_browser_url, rcopia_upload_url, rcopia_download_url FROM MU_setup"

        Dim objTimeStampSDR As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQLforTimeStamp)
        objTimeStampSDR.Read()

        ' sNullToEmpty turns NULL columns into empty text, so an unconfigured URL becomes an empty
        ' string instead of Nothing.
        gRcopiaURL = sNullToEmpty(objTimeStampSDR.GetValue(1))
        gRcopiaUploadURL = sNullToEmpty(objTimeStampSDR.GetValue(2))
        gRcopiaDownloadURL = sNullToEmpty(objTimeStampSDR.GetValue(3))
        objTimeStampSDR.Close()
        Return True
    End Function

    ''' <summary>
    ''' Returns True only when date of birth is not null and first name, last name, sex, zip,
    ''' address 1, city, state and mobile phone are all non-empty. getMissingDemo checks the same
    ''' fields to build the message for a False result.
    ''' </summary>
    Public Function isPatientValid(ByVal patientID As Integer) As Boolean
        Dim sSQL, sAddress1, sCity, sZip, sFirstName, sLastName, sSex, sState, sMobilePhone As String
        sSQL = "SELECT first_name, last_name, sex, date_of_birth, zip, address_1, city, state, mobile_phone_1  FROM patient WHERE patient_id = '" & patientID.ToString & "'"
        Dim objPatSDR As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        objPatSDR.Read()
        sFirstName = sNullToEmpty(objPatSDR.GetValue(0))
        sLastName = sNullToEmpty(objPatSDR.GetValue(1))
        sSex = sNullToEmpty(objPatSDR.GetValue(2))
        sZip = sNullToEmpty(objPatSDR.GetValue(4))
        sAddress1 = sNullToEmpty(objPatSDR.GetValue(5))
        sCity = sNullToEmpty(objPatSDR.GetValue(6))
        sState = sNullToEmpty(objPatSDR.GetValue(7))
        sMobilePhone = sNullToEmpty(objPatSDR.GetValue(8))

        ' Date of birth is tested with IsDBNull, not as text, and the reader is closed on both
        ' paths before returning.
        If (objPatSDR.IsDBNull(3)) Then
            ' Date of Birth
            objPatSDR.Close()
            Return False
        Else
            objPatSDR.Close()
            If sFirstName = "" Then
                Return False
            ElseIf sLastName = "" Then
                Return False
            ElseIf sSex = "" Then
                Return False
            ElseIf sZip = "" Then
                Return False
            ElseIf sAddress1 = "" Then
                Return False
            ElseIf sCity = "" Then
                Return False
            ElseIf sState = "" Then
                Return False
            ElseIf sMobilePhone = "" Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Lists each missing field from the same set that isPatientValid checks, one per line after a
    ''' heading. The reader stays open until the end because the date-of-birth test reads it
    ''' directly.
    ''' </summary>
    Public Function getMissingDemo(ByVal patientID As Integer) As String
        Dim sSQL, sAddress1, sCity, sZip, sFirstName, sLastName, sSex, sState, sMobilePhone As String
        Dim sMessage As String
        sSQL = "SELECT first_name, last_name, sex, date_of_birth, zip, address_1, city, state, mobile_phone_1 FROM patient WHERE patient_id = '" & patientID.ToString & "'"
        Dim objPatSDR As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        objPatSDR.Read()
        sFirstName = sNullToEmpty(objPatSDR.GetValue(0))
        sLastName = sNullToEmpty(objPatSDR.GetValue(1))
        sSex = sNullToEmpty(objPatSDR.GetValue(2))
        sZip = sNullToEmpty(objPatSDR.GetValue(4))
        sAddress1 = sNullToEmpty(objPatSDR.GetValue(5))
        sCity = sNullToEmpty(objPatSDR.GetValue(6))
        sState = sNullToEmpty(objPatSDR.GetValue(7))
        sMobilePhone = sNullToEmpty(objPatSDR.GetValue(8))

        ' The heading is always present, so with nothing missing the result is the heading alone.
        sMessage = "The current patient is missing the following demographic information: "
        If sFirstName = "" Then
            sMessage += vbCrLf & "First name"
        End If
        If sLastName = "" Then
            sMessage += vbCrLf & "Last name"
        End If
        If sSex = "" Then
            sMessage += vbCrLf & "Sex"
        End If
        If (objPatSDR.IsDBNull(3)) Then
            'DOB
            sMessage += vbCrLf & "Date of Birth"
        End If
        If sAddress1 = "" Then
            sMessage += vbCrLf & "Address 1"
        End If
        If sCity = "" Then
            sMessage += vbCrLf & "City"
        End If
        If sState = "" Then
            sMessage += vbCrLf & "State"
        End If
        If sZip = "" Then
            sMessage += vbCrLf & "Zip"
        End If
        If sMobilePhone = "" Then
            sMessage += vbCrLf & "Mobile Phone"
        End If

        objPatSDR.Close()
        Return sMessage
    End Function

    ''' <summary>
    ''' Sends the patient's demographics as a send_patient request with CheckEligibility y, then
    ''' stores the returned id in patient.rcopia_id. First name, last name and both address lines
    ''' are XML-escaped, and the other fields are inserted as read. Returns True only when the
    ''' UPDATE touched exactly one row. Callers such as updateRX ignore the result.
    ''' </summary>
    Public Function uploadPatientRcopia(ByVal patientID As Integer) As Boolean
        Dim sSQL, sCity, sZip, sState, sMiddleName, sSex, sFirstName, sLastName, sHomePhone, sAddress1, sAddress2, sDOB, sMobilePhone, sRcopiaID As String
        Dim iRows As Integer
        Dim sSQLPat, sBody, sRequestXmlProvider, sFormulary As String
        sSQL = "SELECT first_name, last_name, sex, date_of_birth, address_1, address_2, zip, phone_1, city, state, middle_initial, mobile_phone_1 FROM patient WHERE patient_id = '" & patientID.ToString & "'"
        Dim objPatSDR As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        objPatSDR.Read()
        sFirstName = ReplaceSpecialCharacters(sNullToEmpty(objPatSDR.GetValue(0)))
        sLastName = ReplaceSpecialCharacters(sNullToEmpty(objPatSDR.GetValue(1)))
        sSex = sNullToEmpty(objPatSDR.GetValue(2))
        ' CStr formats the converted date with the current culture, so the DOB text depends on
        ' workstation settings.
        sDOB = CStr(dtNullToEmpty(objPatSDR.GetValue(3)))
        sAddress1 = ReplaceSpecialCharacters(sNullToEmpty(objPatSDR.GetValue(4)))
        sAddress2 = ReplaceSpecialCharacters(sNullToEmpty(objPatSDR.GetValue(5)))
        sZip = sNullToEmpty(objPatSDR.GetValue(6))
        sHomePhone = sNullToEmpty(objPatSDR.GetValue(7))
        sCity = sNullToEmpty(objPatSDR.GetValue(8))
        sState = sNullToEmpty(objPatSDR.GetValue(9))
        sMiddleName = sNullToEmpty(objPatSDR.GetValue(10))
        sMobilePhone = sNullToEmpty(objPatSDR.GetValue(11))
        objPatSDR.Close()

        sBody = "<Patient><ExternalID>" & patientID.ToString & "</ExternalID>" _
        & "<FirstName>" & sFirstName & "</FirstName>" _
        & "<LastName>" & sLastName & "</LastName>" _
        & "<MiddleName>" & sMiddleName & "</MiddleName>" _
        & "<DOB>" & sDOB & "</DOB>" _
        & "<Sex>" & sSex & "</Sex>" _
        & "<HomePhone>" & sHomePhone & "</HomePhone>" _
        & "<Address1>" & sAddress1 & "</Address1>"
        ' Address2 is left out entirely when it is empty, rather than sent as an empty element.
        If Not sAddress2 = "" Then
            sBody += "<Address2>" & sAddress2 & "</Address2>"
        End If
        sBody += "<City>" & sCity & "</City>" _
            & "<State>" & sState & "</State>" _
            & "<Zip>" & sZip & "</Zip>" _
            & "<MobilePhone>" & sMobilePhone & "</MobilePhone>" _
            & "</Patient>"

        sSQLPat = "<Request><Command>send_patient</Command><CheckEligibility>y</CheckEligibility>" & "<PatientList>" & sBody & "</PatientList></Request>"

        ' This envelope uses Version 2.0 and an RcopiaPracticeName element, while the download
        ' requests use Version 1.0 and PracticeName.
        sRequestXmlProvider = "<?xml version=""1.0"" encoding=""UTF-8""?><RCExtRequest version = ""2.35""><TraceInformation><RequestMessageID>patienttrace1234</RequestMessageID></TraceInformation><Caller><VendorName>" & gRcopiaPatientSystemName & "</VendorName><VendorPassword>" & gRcopiaSecretKey & "</VendorPassword><Application>" & gRcopiaApp & "</Application><Version>2.0</Version><RcopiaPracticeName>" & gRcopiaPracticeName & "</RcopiaPracticeName><Station>" & gComputerName & "</Station></Caller><SystemName>" & gRcopiaPortalSystemName & "</SystemName><RcopiaPracticeUsername>" & gRcopiaPracticeUserName & "</RcopiaPracticeUsername>" & sSQLPat & "</RCExtRequest>"
        Dim sResponsePatientXml As XmlDocument = New XmlDocument()
        ' Posted through rcopiaPostWrapper2, so the XML is URL-encoded before being sent to the
        ' upload URL, not the download URL.
        sResponsePatientXml = rcopiaPostWrapper2(gRcopiaUploadURL, sRequestXmlProvider, 1)

        If Not responseISOK(sResponsePatientXml) Then
            MessageBox.Show("And error has occured with Rcopia while adding/updating this patient")
            Return False
        Else
            'Retrieve RcopiaID from Response and stores it in the patient SQL table
            sRcopiaID = ifNodeIncluded(sResponsePatientXml.SelectSingleNode("RCExtResponse/Response/PatientList/Patient/RcopiaID"), "")

            'Updates patient table to link RcopiaID

            'Upon add of patient update to Cw requests the new rcopiaid be sent down but this does not update in CW
            'Now on the add we send this down and update to link this info in CW
            Dim sRcopiaIDtoCW As String = "<Patient><ExternalID>" & patientID.ToString & "</ExternalID></Patient>"
            Dim sSQLUpdateCW As String = "<Request><Command>update_patient</Command><PatientList>" & sRcopiaIDtoCW & "</PatientList></Request>"

            Dim sRequestXmlPatCW As String = "<?xml version=""1.0"" encoding=""UTF-8""?><RCExtRequest version = ""2.35""><TraceInformation><RequestMessageID>patienttrace1234</RequestMessageID></TraceInformation><Caller><VendorName>" & gRcopiaPatientSystemName & "</VendorName><VendorPassword>" & gRcopiaSecretKey & "</VendorPassword><Application>" & gRcopiaApp & "</Application><Version>2.0</Version><RcopiaPracticeName>" & gRcopiaPracticeName & "</RcopiaPracticeName><Station>" & gComputerName & "</Station></Caller><SystemName>" & gRcopiaPortalSystemName & "</SystemName><RcopiaPracticeUsername>" & gRcopiaPracticeUserName & "</RcopiaPracticeUsername>" & sSQLUpdateCW & "</RCExtRequest>"
            sFormulary = ""

            If Not sFormulary = "" Then
                sFormulary = "Y"
            End If

            ' rcopia_id takes whatever the response held, an empty string when
            ' PatientList/Patient/RcopiaID is missing. With an empty id, patientExistsRcopia
            ' reports False. formulary is written as an empty string here.
            sSQLPat = "UPDATE patient SET rcopia_id='" & FixQuotesForSql(sRcopiaID) & "', formulary = '" & sFormulary & "' WHERE patient_id='" & patientID.ToString & "'"
            iRows = dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSQLPat)

            ' A zero count, for example an unknown patientID, is reported as an upload failure
            ' even though the remote call succeeded.
            If iRows = 1 Then
                Return True
            Else
                MessageBox.Show("Patient not uploaded to Rcopia properly.")
                Return False
            End If
        End If
    End Function

    Private Function ReplaceSpecialCharacters(ByVal OrigValue As String) As String
        Dim NewValue As String
        NewValue = OrigValue
        ' & must be replaced first; otherwise the & inside &lt; and &gt; would be escaped again.
        ' For example A&B<C becomes A&amp;B&lt;C.
        NewValue = NewValue.Replace("&", "&amp;")
        NewValue = NewValue.Replace("<", "&lt;")
        NewValue = NewValue.Replace(">", "&gt;")
        Return NewValue
    End Function

    Public Function addMacToString(ByVal connString As String, ByVal secretKey As String) As String
        Dim MAC As String
        ' The MAC is the MD5 of connString immediately followed by secretKey, so any later change
        ' to the string invalidates it. The key itself never appears in the returned string.
        MAC = getMD5(connString & secretKey)
        ' getMD5 yields lowercase hex, and the MAC is sent uppercase.
        MAC = MAC.ToUpper()
        connString &= "&MAC=" & MAC
        Return connString
    End Function

    Public Function getLaunchString(ByVal patientID As String, ByVal screen As String, ByVal limp As String, ByVal sP As String) As String
        Dim connString, time As String
        ' getTimeStamp gives UTC time as twelve digits, MMddyyHHmmss.
        time = getTimeStamp()
        ' Parameter values are concatenated without URL encoding, rcopia_user_external_id is
        ' always sent empty, and the remaining flags are fixed.
        connString = "rcopia_portal_system_name=" & gRcopiaPortalSystemName & "&rcopia_practice_user_name=" & gRcopiaPracticeUserName & "&rcopia_user_id=" & gRcopiaUserID & "&rcopia_user_external_id=" & "" & _
            "&rcopia_patient_system_name=" & gRcopiaPatientSystemName & "&rcopia_patient_external_id=" & patientID.ToString & "&service=rcopia&action=login&startup_screen=" & screen & "&limp_mode=" & limp & _
            "&close_window=n" & "&allow_popup_screens=n" & "&override_single_patient=" & sP & "&time=" & time & "&skip_auth=n"

        Return connString
    End Function

    ''' <summary>
    ''' Hashes the ASCII bytes of the text with MD5 and returns 32 lowercase hex characters.
    ''' ASCIIEncoding turns each non-ASCII character into ?, so such strings hash as if they
    ''' contained ? at those positions.
    ''' </summary>
    Public Function getMD5(ByVal number As String) As String
        ' First we need to convert the string into bytes, which
        ' means using a text encoder.
        Dim encoder As New Text.ASCIIEncoding()

        ' Create a buffer large enough to hold the string
        Dim encodedBytes As Byte() = encoder.GetBytes(number)

        ' Now that we have a byte array we can ask the CSP to hash it
        Dim md5 As New Security.Cryptography.MD5CryptoServiceProvider()
        Dim hashedBytes As Byte()

        hashedBytes = md5.ComputeHash(encodedBytes)

        ' The byte array has to be converted to something usable - preferably
        ' a string.
        Dim hex As String = Nothing
        For Each b As Byte In hashedBytes
            ' x2 writes two lowercase hex digits per byte, so the 16-byte digest becomes 32
            ' characters.
            hex &= b.ToString("x2")
        Next 'Build the final string

        Return hex
    End Function

    ' Returns a time stamp in MMddyyHHmmss format
    Public Function getTimeStamp() As String
        Dim sTime As Date = New Date()
        ' UTC is used, not local time, and the two-digit year keeps the stamp at twelve
        ' characters.
        sTime = Date.UtcNow
        Return Format(sTime, "MMddyyHHmmss")
    End Function

    ''' <summary>
    ''' Copies the response's own LastUpdateDate, not the local clock, into the patient column
    ''' chosen by type: 1 is allergies, 2 medications and 3 prescriptions. The next sync reads that
    ''' column back, reformats it and sends it as LastUpdateDate. A missing element writes an empty
    ''' string. Any other type writes nothing and returns False.
    ''' </summary>
    Public Function updateLastUpdate(ByVal patientID As Integer, ByVal xmlDoc As XmlDocument, ByVal type As Integer) As Boolean
        Dim responseXml As XmlDocument = xmlDoc
        Dim lastAllergyUpdate, lastMedUpdate, lastRxUpdate As String
        Dim updateSQL As String
        If type = 1 Then
            ' The service's stamp is used so the next request starts from the service's notion of
            ' time rather than the workstation's.
            lastAllergyUpdate = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/LastUpdateDate"), "")
            updateSQL = "UPDATE patient SET last_allergy_update='" & FixQuotesForSql(lastAllergyUpdate) & "' WHERE patient_id = '" & patientID.ToString & "'"
            dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, updateSQL)
            Return True
        ElseIf type = 2 Then
            lastMedUpdate = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/LastUpdateDate"), "")
            updateSQL = "UPDATE patient SET last_med_update='" & FixQuotesForSql(lastMedUpdate) & "' WHERE patient_id = '" & patientID.ToString & "'"
            dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, updateSQL)
            Return True
        ElseIf type = 3 Then
            lastRxUpdate = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/LastUpdateDate"), "")
            updateSQL = "UPDATE patient SET last_rx_update='" & FixQuotesForSql(lastRxUpdate) & "' WHERE patient_id = '" & patientID.ToString & "'"
            dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, updateSQL)
            Return True
        Else
        End If
    End Function

    ' function takes a dual string of unites and splits them, sent back only the part called for,
    ' part "1" will return the number part, anything else is the unit part
    Public Function splitUnits(ByVal dualString As String, ByVal part As Integer) As String
        ' Characters are sorted one at a time: digits and . go to the number part, letters,
        ' symbols and punctuation go to the unit part, and anything else, such as spaces, is
        ' dropped. "500 mg" gives "500" and "mg".
        Dim sNumberPart As String = ""
        Dim sLetterPart As String = ""
        Dim myCharArray As Char()
        Dim ch As Char
        myCharArray = dualString.ToCharArray()
        For Each ch In myCharArray
            If Char.IsDigit(ch) Then
                sNumberPart = sNumberPart & ch
            ElseIf ch = "." Then
                sNumberPart = sNumberPart & ch
            ElseIf Char.IsLetter(ch) Then
                sLetterPart = sLetterPart & ch
            ElseIf Char.IsSymbol(ch) Then
                sLetterPart = sLetterPart & ch
            ElseIf Char.IsPunctuation(ch) Then
                sLetterPart = sLetterPart & ch
            End If
        Next
        ' Any part value other than 1, including 0, returns the unit part.
        If part = 1 Then
            Return sNumberPart
        Else
            Return sLetterPart
        End If
    End Function

    ''' <summary>
    ''' Status must be exactly lowercase ok. A missing Status node, as in an empty document from a
    ''' failed post, gives an empty string and is logged as a bad response.
    ''' </summary>
    Public Function responseISOK(ByVal xmlDoc As XmlDocument) As Boolean
        Dim sStatus As String = ifNodeIncluded(xmlDoc.SelectSingleNode("RCExtResponse/Response/Status"), "")
        If sStatus = "ok" Then
            Return True
        Else
            LogErrorToFile("Bad Rcopia Response: " & xmlDoc.ToString)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Asks the public RxNorm REST lookup for the id matching one NDC and returns the text of
    ''' rxnormdata/idGroup/rxnormId. A reply without that element returns an empty string. A network
    ''' or parse failure shows the exception text and returns Nothing.
    ''' </summary>
    Private Function GetRxNorm(ByVal sNDC As String) As String
        Dim myWebReq As System.Net.WebRequest
        Dim myResp As System.Net.WebResponse
        Dim XMLString As String
        Dim rxdValue As System.IO.Stream
        Dim recNXML As System.IO.StreamReader
        Dim RxNormXMLDoc As New XmlDocument()
        Dim sRtnValue As String

        Dim sRxNormRequest As String
        ' The NDC is appended to the query string without URL encoding.
        sRxNormRequest = "http://rxnav.nlm.nih.gov/REST/rxcui?idtype=ndc&id=" & sNDC
        Try
            myWebReq = System.Net.WebRequest.Create(sRxNormRequest)
            myResp = myWebReq.GetResponse()
            rxdValue = myResp.GetResponseStream()
            recNXML = New System.IO.StreamReader(rxdValue)
            XMLString = recNXML.ReadToEnd()
            recNXML.Close()
            rxdValue.Close()
            RxNormXMLDoc.LoadXml(XMLString)
            sRtnValue = ifNodeIncluded(RxNormXMLDoc.SelectSingleNode("rxnormdata/idGroup/rxnormId"), "")
        Catch ex As Exception
            MessageBox.Show("Get RxNorm Failed: " & ex.ToString)
        End Try
        Return sRtnValue
    End Function

    ''' <summary>
    ''' Collects the diagnoses on the patient's latest visit as Active. When LastDiagnosisUpdate is
    ''' a real date, it adds status rows created since then, marked Deleted, Resolved or Inactive.
    ''' Everything goes out in one send_problem upload. Queries use gnCurrentPatientId while the
    ''' upload uses PatientId, so the two must match. The upload result is discarded and the
    ''' function returns False.
    ''' </summary>
    Public Function UpdateDiagnosis(ByVal PatientId As Integer, ByVal LastDiagnosisUpdate As DateTime) As Boolean
        Dim objPhysExamDr As SqlDataReader
        Dim r As melralin.solutions.globals.swglobals.structRcopiaDiagnosis
        Dim rList As New ArrayList
        Dim sSQL As String

        sSQL = "select code, description, a.external_id, a.visit_id, a.diagnostic_id, phys_exam_diagnosis_id from phys_exam_diagnosis a, diagnostic_codes b "
        sSQL &= " where a.diagnostic_id = b.diagnostic_id "
        ' The latest visit is the highest visit_id among visits on the latest visit_date, so two
        ' visits on one day resolve to the larger id.
        sSQL &= " and a.visit_id = (select max(visit_id) from visits where patient_id = " & gnCurrentPatientId.ToString
        sSQL &= " and visit_date = (select max(visit_date) from visits where patient_id = " & gnCurrentPatientId.ToString & "))"
        objPhysExamDr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        While objPhysExamDr.Read()
            r = New melralin.solutions.globals.swglobals.structRcopiaDiagnosis
            r.DiagnosisCode = sNullToEmpty(objPhysExamDr("code"))
            r.DiagnosisDesc = sNullToEmpty(objPhysExamDr("description"))
            r.ExternalId = sNullToEmpty(objPhysExamDr("external_id"))
            r.DiagnosticId = intNullToEmpty(objPhysExamDr("diagnostic_id"))
            r.VisitId = intNullToEmpty(objPhysExamDr("visit_id"))
            r.PhysExamDiagnosisId = intNullToEmpty(objPhysExamDr("phys_exam_diagnosis_id"))
            r.Status = "<Active/>"
            rList.Add(r)
        End While
        objPhysExamDr.Close()

        ' A default DateTime has year 1, so passing Nothing or a default value skips the history
        ' query entirely.
        If LastDiagnosisUpdate.Year > 1 Then
            sSQL = "select code, description, a.status, a.external_id, a.visit_id, a.diagnostic_id, phys_exam_diagnosis_id from visits v, phys_exam_diagnosis_status a, diagnostic_codes b "
            sSQL &= "where patient_id = " & gnCurrentPatientId.ToString
            sSQL &= " and v.visit_id = a.visit_id "
            ' Only the date part of the stamp is compared. Rows created on that same day, even
            ' before the stamp's time, are included again.
            sSQL &= " and a.create_dt > '" & LastDiagnosisUpdate.ToString("u").Substring(0, 10) & "'"
            sSQL &= " and a.diagnostic_id = b.diagnostic_id "

            objPhysExamDr = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
            While objPhysExamDr.Read()
                r = New melralin.solutions.globals.swglobals.structRcopiaDiagnosis
                r.DiagnosisCode = sNullToEmpty(objPhysExamDr("code"))
                r.DiagnosisDesc = sNullToEmpty(objPhysExamDr("description"))
                r.ExternalId = sNullToEmpty(objPhysExamDr("external_id"))
                r.DiagnosticId = intNullToEmpty(objPhysExamDr("diagnostic_id"))
                r.VisitId = intNullToEmpty(objPhysExamDr("visit_id"))
                r.PhysExamDiagnosisId = intNullToEmpty(objPhysExamDr("phys_exam_diagnosis_id"))
                ' Every history row gets Deleted y. Mistake maps to a Deleted status, Resolved to
                ' Resolved, and any other status to Inactive.
                If sNullToEmpty(objPhysExamDr("status")) = "Mistake" Then
                    r.Deleted = "y"
                    r.Status = "<Deleted/>"
                ElseIf sNullToEmpty(objPhysExamDr("status")) = "Resolved" Then
                    r.Deleted = "y"
                    r.Status = "<Resolved/>"
                Else
                    r.Deleted = "y"
                    r.Status = "<Inactive/>"
                End If
                rList.Add(r)
            End While
            objPhysExamDr.Close()
        End If
        uploadDiagnosisRcopia(PatientId, rList)
    End Function

    ''' <summary>
    ''' Builds one Problem per entry and posts them all in one send_problem request. An entry with a
    ''' stored ExternalId refers to the service's RcopiaID, and one without refers to its own
    ''' phys_exam_diagnosis_id as ExternalID. After an ok reply, each entry without a stored id is
    ''' matched by ExternalID in the returned ProblemList and the returned RcopiaID is saved.
    ''' Returns False only when the reply status is not ok.
    ''' </summary>
    Public Function uploadDiagnosisRcopia(ByVal patientID As Integer, ByVal DiagnosisList As ArrayList) As Boolean
        Dim DiagnosisParams, sSql, sRcopiaID As String
        Dim i As Integer
        DiagnosisParams = ""

        'Get diagnosis information to create problem list
        For i = 0 To DiagnosisList.Count - 1
            Dim d As melralin.solutions.globals.swglobals.structRcopiaDiagnosis
            d = CType(DiagnosisList.Item(i), melralin.solutions.globals.swglobals.structRcopiaDiagnosis)

            'Create problem list
            DiagnosisParams = DiagnosisParams + "<Problem>" _
                            & "<Deleted>" & d.Deleted & "</Deleted>" _
                            & "<Status>" & d.Status & "</Status>"
            ' ExternalId in the struct holds the service's id once linked, which is why it goes
            ' out as RcopiaID here.
            If d.ExternalId <> "" Then
                DiagnosisParams = DiagnosisParams + "<RcopiaID>" & d.ExternalId & "</RcopiaID>"
            Else
                DiagnosisParams = DiagnosisParams + "<ExternalID>" & d.PhysExamDiagnosisId.ToString & "</ExternalID>"
            End If
            DiagnosisParams = DiagnosisParams + "<Patient><ExternalId>" & patientID.ToString & "</ExternalId></Patient>"
            DiagnosisParams = DiagnosisParams + "<ICD10>" _
                            & "<Code>" & d.DiagnosisCode & "</Code>" _
                            & "<Description>" & d.DiagnosisDesc & "</Description>" _
                            & "</ICD10>" _
                            & "<OnsetDate></OnsetDate>" _
                            & "</Problem>"
        Next

        'Create response
        sSql = "<Request><Command>send_problem</Command><ProblemList>" & DiagnosisParams & "</ProblemList></Request>"
        ' An empty DiagnosisList still sends a request with an empty ProblemList.
        Dim sRequestXmlProvider As String = "<?xml version=""1.0"" encoding=""UTF-8""?><RCExtRequest version = ""2.35""><TraceInformation><RequestMessageID>patienttrace1234</RequestMessageID></TraceInformation><Caller><VendorName>" & gRcopiaPatientSystemName & "</VendorName><VendorPassword>" & gRcopiaSecretKey & "</VendorPassword><Application>" & gRcopiaApp & "</Application><Version>2.0</Version><RcopiaPracticeName>" & gRcopiaPracticeName & "</RcopiaPracticeName><Station>" & gComputerName & "</Station></Caller><SystemName>" & gRcopiaPortalSystemName & "</SystemName><RcopiaPracticeUsername>" & gRcopiaPracticeUserName & "</RcopiaPracticeUsername>" & sSql & "</RCExtRequest>"
        Dim sResponseDiagnosisXml As XmlDocument = New XmlDocument()
        sResponseDiagnosisXml = rcopiaPostWrapper(gRcopiaUploadURL, "xml=" & sRequestXmlProvider, 1)
        ' When the reply is not ok, no ids are stored, and the same entries go out again as
        ' unlinked on the next call.
        If Not responseISOK(sResponseDiagnosisXml) Then Return False

        'Request RcopiaID
        For i = 0 To DiagnosisList.Count - 1
            Dim d As melralin.solutions.globals.swglobals.structRcopiaDiagnosis
            d = CType(DiagnosisList.Item(i), melralin.solutions.globals.swglobals.structRcopiaDiagnosis)
            ' Only entries sent without a stored id need matching. Already-linked ones are
            ' skipped.
            If d.ExternalId = "" Then
                'Store the RcopiaID in the phys_exam_diagnosis table.
                'Get problem nodes
                Dim xNodeList As XmlNodeList
                ' node("ExternalID") and node("RcopiaID") return Nothing when the element is
                ' missing, so a returned Problem without either element throws on InnerText.
                xNodeList = sResponseDiagnosisXml.DocumentElement.SelectNodes("/RCExtResponse/Response/ProblemList/Problem")
                For Each node As XmlElement In xNodeList

                    If node("ExternalID").InnerText = d.PhysExamDiagnosisId.ToString Then
                        sRcopiaID = node("RcopiaID").InnerText.Trim
                        If Not sRcopiaID = "" Then
                            ' The id is stored by visit and diagnostic id, not by
                            ' phys_exam_diagnosis_id, so every row with that pair receives it. A
                            ' blank returned id leaves the row unlinked.
                            sSql = "UPDATE phys_exam_diagnosis SET external_id ='" & FixQuotesForSql(sRcopiaID) & "' WHERE visit_id = " & d.VisitId.ToString & " and diagnostic_id = " & d.DiagnosticId.ToString
                            dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSql)
                        End If
                    End If
                Next
            End If
        Next

        Return True
    End Function


    ''' <summary>
    ''' Holds one parsed medication as plain strings read from the XML. populateMedicationObject
    ''' rewrites startDate and stopDate as SQL literals, splits drugStrength and drugStrengthUnit
    ''' from one Strength element, and derives status from the dates.
    ''' </summary>
    Public Class PatientMedication
        ''' <summary>
        ''' The echoed request Command, the same for every item in one response.
        ''' </summary>
        Public command As String
        ''' <summary>
        ''' Active or InActive, decided only by whether a stop date is present.
        ''' </summary>
        Public status As String

        ' Generic Elements
        Public deleted As String
        ''' <summary>
        ''' Key for the upsert and delete statements, matched against rcopia_id in the database.
        ''' </summary>
        Public medRcopiaID As String

        ' Patient Block
        Public patientRcopiaID As String
        Public patientExternalID As String
        Public patientFirstName As String
        Public patientLastName As String
        Public patientMiddleName As String

        ' Drug Block
        Public drugRcopiaID As String
        Public drugNDCID As String
        Public RxNormID As String
        Public drugFDBID As String
        Public drugBrandName As String
        Public drugGenericName As String
        Public drugForm As String
        Public drugStrength As String
        Public drugStrengthUnit As String

        ' Sig Block
        Public action As String
        Public dose As String
        Public doseUnit As String
        Public route As String
        Public doseTiming As String
        Public doseOther As String
        Public duration As String
        Public quantity As String
        Public quantityUnit As String
        Public refills As String
        Public substitutionPermitted As String
        Public otherNotes As String
        Public patientNotes As String


        ''' <summary>
        ''' After parsing, startDate and stopDate hold either the word null or a quoted yyyy-MM-dd
        ''' literal, ready to splice into SQL.
        ''' </summary>
        Public startDate As String
        Public stopDate As String
        Public fillDate As String
        Public stopReason As String
        Public sigChangedDate As String

        Public lastModifiedBy As String
        Public lastModifiedDate As String

        Public RxnormIDType As String
        Public Comments As String

    End Class

    ''' <summary>
    ''' Holds one parsed allergy as plain strings. populateAllergyObject sets status and closedDate
    ''' from which Status children are absent, and turns onsetDate into a SQL literal.
    ''' </summary>
    Public Class PatientAllergy
        ' control elements
        Public command As String
        ''' <summary>
        ''' Never set by populateAllergyObject, so it stays Nothing for parsed allergies.
        ''' </summary>
        Public deleted As String

        ' allergy block
        Public allergyRcopiaID As String
        ''' <summary>
        ''' Read from the XML but not written to the database by insertObjectToDB, which keys on
        ''' allergyRcopiaID.
        ''' </summary>
        Public allergyExternalID As String

        Public reaction As String
        ''' <summary>
        ''' After parsing, holds the word null or a quoted yyyy-MM-dd literal, not a raw date.
        ''' </summary>
        Public onsetDate As String
        Public lastModifiedBy As String

        ' patient block
        Public patientRcopiaID As String
        Public patientExternalID As String

        Public patientFirstName As String
        Public patientLastName As String
        Public patientMiddleName As String
        ' Allergen 
        Public allergenName As String

        'Drug Block
        Public drugRcopiaID As String
        Public drugNDCID As String
        Public RxNormID As String
        Public drugFDBID As String
        Public drugGroupFBD As String
        Public drugGroupCrossFDB As String
        Public groupName As String
        ''' <summary>
        ''' Active, InActive, or Nothing when both Status children were present.
        ''' </summary>
        Public status As String
        ''' <summary>
        ''' An empty string for Active allergies, so insertObjectToDB's nullif leaves closed_dt
        ''' unchanged. For InActive allergies it is today's yyyy-MM-dd.
        ''' </summary>
        Public closedDate As String
        Public RxnormIDType As String
        ''' <summary>
        ''' Calls ToString on allergyRcopiaID, so it throws when that field is Nothing.
        ''' populateAllergyObject always sets it to a string, so parsed items are unaffected.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return "RcopiaID: " & allergyRcopiaID.ToString & vbCrLf & _
                "Patient ID:" & Me.patientExternalID & vbCrLf & _
                "Allergen Name: " & Me.allergenName & vbCrLf & _
                "NDC: " & Me.drugNDCID & vbCrLf & _
                "Command: " & Me.command & vbCrLf & _
                "Patient Name: " & Me.patientFirstName & " " & Me.patientLastName
        End Function
    End Class
End Class
