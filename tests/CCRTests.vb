Imports System.Xml.Serialization
Imports melralin.solutions.chirowrite.patientactivities.CCR

''' <summary>
''' A record with one patient, medication, problem and result is serialized with XmlSerializer and
''' then deserialized. Each nested value must come back unchanged.
''' </summary>
Public Class CCRTests

    <Fact>
    Public Sub CcrWithPatientMedicationProblemAndResultReadsBack()
        Dim doc As New ContinuityOfCareRecord()
        doc.CCRDocumentObjectID = "DOC-1"
        doc.Patient = {New ContinuityOfCareRecordPatient() With {.ActorID = "PT-7"}}
        doc.Body = New ContinuityOfCareRecordBody()
        doc.Body.Medications = {New StructuredProductType() With {.CCRDataObjectID = "MED-1",
            .Product = {New StructuredProductTypeProduct() With {.ProductName = New CodedDescriptionType() With {.Text = "Lisinopril 10 MG"}}}}}
        doc.Body.Problems = {New ProblemType() With {.CCRDataObjectID = "PRB-1", .Description = New CodedDescriptionType() With {.Text = "Low back pain"}}}
        doc.Body.Results = {New ResultType() With {.CCRDataObjectID = "RES-1",
            .Test = {New TestType() With {.Description = New CodedDescriptionType() With {.Text = "Hemoglobin"}, .TestResult = New TestResultType() With {.Value = "13.5"}}}}}

        Dim serializer As New XmlSerializer(GetType(ContinuityOfCareRecord))
        Dim text As String
        Using writer As New StringWriter()
            serializer.Serialize(writer, doc)
            text = writer.ToString()
        End Using
        ' The serialized XML has to carry the CCR namespace. The same serializer must then read
        ' the text back.
        Assert.Contains("urn:astm-org:CCR", text)

        ' Every assertion below follows an array member or nested object the record was built
        ' with. This shows each of them survives the round trip.
        Dim back As ContinuityOfCareRecord = CType(serializer.Deserialize(New StringReader(text)), ContinuityOfCareRecord)
        Assert.Equal("DOC-1", back.CCRDocumentObjectID)
        Assert.Equal("PT-7", back.Patient(0).ActorID)
        Assert.Equal("Lisinopril 10 MG", back.Body.Medications(0).Product(0).ProductName.Text)
        Assert.Equal("Low back pain", back.Body.Problems(0).Description.Text)
        Assert.Equal("Hemoglobin", back.Body.Results(0).Test(0).Description.Text)
        Assert.Equal("13.5", back.Body.Results(0).Test(0).TestResult.Value)
    End Sub

End Class
