' Stands in for the Rcopia e-prescribing engine (DrFirst): keeps in memory, per patient external id,
' what is sent to it (send_patient, send_problem, send_allergy, send_medication, send_prescription)
' and answers update_allergy / update_medication / update_prescription with the records of that
' patient changed since the request's LastUpdateDate. Answers are <RCExtResponse> without xmlns.
Imports System.Globalization

Namespace ServicesStandIn

    Public Class RcopiaEngine
        Private Const DateFormat As String = "MM/dd/yyyy HH:mm:ss"

        Private Class Record
            Public Kind As String
            Public RcopiaID As String
            Public Modified As DateTime
            Public Element As XElement
        End Class

        Private ReadOnly myPatients As New Dictionary(Of String, XElement)
        Private ReadOnly myRecords As New Dictionary(Of String, List(Of Record))
        Private ReadOnly myLock As New Object
        Private myLastId As Integer

        ''' <summary>
        ''' The stub answers every request without checking the Caller's vendor and user
        ''' credentials, unlike the Rcopia engine, which rejects a request whose credentials it does
        ''' not accept.
        ''' </summary>
        Public Function Answer(ByVal xml As String) As String
            Dim request As XElement
            Try
                request = XDocument.Parse(xml).Root.Element("Request")
            Catch ex As Xml.XmlException
                Return Failure(Nothing, "Bad XML: " & ex.Message)
            End Try
            If request Is Nothing Then Return Failure(Nothing, "No Request element.")
            Dim command As String = CStr(request.Element("Command"))
            SyncLock myLock
                If command = "send_patient" Then Return SendPatients(request)
                If command Like "send_*" Then Return SendRecords(request, Kind(command.Substring(5)))
                If command Like "update_*" AndAlso command <> "update_patient" Then Return UpdateRecords(request, Kind(command.Substring(7)))
            End SyncLock
            Return Failure(request, "Unknown command: " & command)
        End Function

        ''' <summary>"medication" gives "Medication": the item element; its list is "MedicationList".</summary>
        Private Shared Function Kind(ByVal name As String) As String
            Return StrConv(name, VbStrConv.ProperCase)
        End Function

        Private Function SendPatients(ByVal request As XElement) As String
            Dim answered As New XElement("PatientList")
            For Each patient As XElement In request.Elements("PatientList").Elements("Patient")
                Dim externalId As String = CStr(patient.Element("ExternalID"))
                Dim rcopiaId As String = "Patient" & (myPatients.Count + 1)
                If myPatients.ContainsKey(externalId) Then rcopiaId = CStr(myPatients(externalId).Element("RcopiaID"))
                Dim stored As New XElement(patient)
                stored.SetElementValue("RcopiaID", rcopiaId)
                myPatients(externalId) = stored
                answered.Add(<Patient><ExternalID><%= externalId %></ExternalID><RcopiaID><%= rcopiaId %></RcopiaID></Patient>)
            Next
            Return Success(request, answered)
        End Function

        ''' <summary>
        ''' Each item of the list keeps or gets a RcopiaID. An item with Deleted "y" marks the record it
        ''' names as deleted and keeps what it held (nothing when there is no such record); any other
        ''' item is added, or replaces the record with its RcopiaID.
        ''' </summary>
        Private Function SendRecords(ByVal request As XElement, ByVal itemName As String) As String
            Dim answered As New XElement(itemName & "List")
            For Each item As XElement In request.Elements(itemName & "List").Elements(itemName)
                Dim patientId As String = PatientIdOf(item)
                If patientId = "" Then Return Failure(request, itemName & " without Patient/ExternalID.")
                If Not myRecords.ContainsKey(patientId) Then myRecords(patientId) = New List(Of Record)
                Dim records As List(Of Record) = myRecords(patientId)
                Dim rcopiaId As String = CStr(item.Element("RcopiaID"))
                Dim found As Record = records.Find(Function(r) r.Kind = itemName AndAlso r.RcopiaID = rcopiaId AndAlso rcopiaId <> "")
                Dim deleted As Boolean = String.Equals(CStr(item.Element("Deleted")), "y", StringComparison.OrdinalIgnoreCase)
                If deleted AndAlso found Is Nothing Then Continue For
                If String.IsNullOrEmpty(rcopiaId) Then
                    myLastId += 1
                    rcopiaId = itemName & myLastId
                End If
                Dim stored As New XElement(If(deleted, found.Element, item))
                stored.SetElementValue("RcopiaID", rcopiaId)
                stored.SetElementValue("Deleted", If(deleted, "y", "n"))
                If itemName = "Prescription" AndAlso CStr(stored.Element("CreatedDate")) = "" Then
                    stored.SetElementValue("CreatedDate", Now.ToString(DateFormat, CultureInfo.InvariantCulture))
                End If
                If found Is Nothing Then
                    found = New Record With {.Kind = itemName, .RcopiaID = rcopiaId}
                    records.Add(found)
                End If
                found.Element = stored
                found.Modified = Now
                answered.Add(<<%= itemName %>><ExternalID><%= CStr(item.Element("ExternalID")) %></ExternalID><RcopiaID><%= rcopiaId %></RcopiaID></>)
            Next
            Return Success(request, answered)
        End Function

        Private Function UpdateRecords(ByVal request As XElement, ByVal itemName As String) As String
            Dim patientId As String = PatientIdOf(request)
            Dim since As DateTime = DateTime.MinValue
            DateTime.TryParse(CStr(request.Element("LastUpdateDate")), CultureInfo.InvariantCulture, DateTimeStyles.None, since)
            Dim answered As New XElement(itemName & "List")
            If myRecords.ContainsKey(patientId) Then
                For Each r As Record In myRecords(patientId)
                    If r.Kind = itemName AndAlso r.Modified >= since Then answered.Add(r.Element)
                Next
            End If
            Return Success(request, <LastUpdateDate><%= Now.ToString(DateFormat, CultureInfo.InvariantCulture) %></LastUpdateDate>, answered)
        End Function

        ''' <summary>Patient/ExternalID (send_problem spells it ExternalId).</summary>
        Private Shared Function PatientIdOf(ByVal item As XElement) As String
            Dim patient As XElement = item.Element("Patient")
            If patient Is Nothing Then Return ""
            Return If(CStr(patient.Element("ExternalID")), If(CStr(patient.Element("ExternalId")), ""))
        End Function

        Private Shared Function Success(ByVal request As XElement, ByVal ParamArray content As XElement()) As String
            Return <RCExtResponse version="2.35"><%= request %><Response><Status>ok</Status><%= content %></Response></RCExtResponse>.ToString()
        End Function

        Private Shared Function Failure(ByVal request As XElement, ByVal message As String) As String
            Return <RCExtResponse version="2.35"><%= request %><Response><Status>error</Status><Error><Text><%= message %></Text></Error></Response></RCExtResponse>.ToString()
        End Function

        ''' <summary>
        ''' The stub shows this page for any query without checking a signature over the query
        ''' string, unlike Rcopia's sign-on, which refuses a request whose MAC does not match.
        ''' </summary>
        Public Function SignOnPage(ByVal query As Specialized.NameValueCollection) As String
            Dim patientId As String = query("rcopia_patient_external_id")
            Dim patientName As String = "(not sent to Rcopia)"
            SyncLock myLock
                If myPatients.ContainsKey(patientId) Then
                    patientName = CStr(myPatients(patientId).Element("FirstName")) & " " & CStr(myPatients(patientId).Element("LastName"))
                End If
            End SyncLock
            Return "Rcopia" & vbLf &
                "User: " & query("rcopia_user_id") & " (practice user " & query("rcopia_practice_user_name") & ")" & vbLf &
                "Patient: " & patientId & " " & patientName & vbLf &
                "Screen: " & query("startup_screen") & vbLf
        End Function

    End Class

End Namespace
