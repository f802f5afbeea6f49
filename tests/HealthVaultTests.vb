Imports System.Xml
Imports melralin.solutions.globals
Imports melralin.solutions.chirowrite.patientactivities

Public Class HealthVaultTests

    Public Sub New()
        TestSupport.StartDatabase()
        ' dopu.exe connects with the connection string of PatientActivities.exe.config beside it.
        Dim configFile As String = Path.Combine(swglobals.gApplicationExeDirectory, "PatientActivities.exe.config")
        Dim config As New XmlDocument()
        config.Load(configFile)
        ' The XPath finds the appSettings entry keyed gConnectionString and sets its value to the
        ' test database's connection string; saving writes that back to disk for every test
        ' instance.
        config.SelectSingleNode("//appSettings/add[@key='gConnectionString']").Attributes("value").Value = swglobals.gConnectionString
        config.Save(configFile)
    End Sub

    ''' <summary>
    ''' The parameters are typed Object so that EmptyOrShortFieldsAreRefused can pass Nothing for
    ''' all three.
    ''' </summary>
    Private Function NewContact(question As Object, answer As Object, email As Object) As Integer
        Dim id As Integer = NewPatient("Ann", "Lee")
        Exec("update patient set secret_question = @p1, secret_answer = @p2, email_address = @p3 where patient_id = @p0", id, question, answer, email)
        Return id
    End Function

    Private Function NewFile() As String
        ' GetTempFileName creates an empty file, which is then filled with an empty CCR root in
        ' the CCR namespace.
        Dim file As String = Path.GetTempFileName()
        System.IO.File.WriteAllText(file, "<ContinuityOfCareRecord xmlns=""urn:astm-org:CCR""/>")
        Return file
    End Function

    Private Function Submit(frm As Form) As List(Of String)
        ' Every dialog is answered Yes, which covers both the upload confirmation and the
        ' save-contact prompt.
        Return AnswerDialogs(Sub() Ctl(Of Button)(frm, "pbSubmit").PerformClick(), DialogResult.Yes)
    End Function

    <Fact>
    Public Sub CcrDropOffSavesContactAndOpensTimelyAccessRecord()
        Dim id As Integer = NewContact("First pet?", "fluffy", "ann@example.org")
        Dim file As String = NewFile()
        ' The final argument decides the record form shown after upload and the communication_type
        ' stored: "Time" leads to 'TIME' here, "Summ" to 'SUMM' below.
        Dim frm As New HealthVaultConnect(file, False, Today.ToShortDateString(), True, "Time")
        frm.Show()
        ' The email box is filled from the patient row written by NewContact.
        Assert.Equal("ann@example.org", Ctl(Of TextBox)(frm, "txtEmailAddress").Text)
        ' The answer is changed so that both the drop-off file and the patient row can be checked
        ' for the new value.
        Ctl(Of TextBox)(frm, "txtSecretAnswer").Text = "fluffy2"
        Ctl(Of ComboBox)(frm, "cmbOffice").SelectedIndex = 0

        Dim texts As List(Of String) = Submit(frm)

        ' The three dialogs come in this order: upload confirmation, success, then the offer to
        ' save the contact.
        Assert.Equal({"Do you wish to upload patient information to HealthVault?", "The clinical information was successfully sent to HealthVault.", "Do you wish to save this contact information for future use?"}, texts)
        ' The id of the successful communication row names the drop-off folder, dropoff\<id>,
        ' under the exe directory.
        Dim dropOffId As Integer = CInt(Scalar("select communication_id from patient_communication where patient_id = @p0 and success = 'Y'", id))
        Dim folder As String = Path.Combine(swglobals.gApplicationExeDirectory, "dropoff", dropOffId.ToString())
        Assert.True(System.IO.File.Exists(Path.Combine(folder, Path.GetFileName(file))))
        ' dropoff.txt holds key=value lines, one of them carrying the answer as typed.
        Assert.Contains("answer=fluffy2", System.IO.File.ReadAllLines(Path.Combine(folder, "dropoff.txt")))
        ' Answering Yes to the save prompt writes the changed answer back to the patient row.
        Assert.Equal("fluffy2", Scalar("select secret_answer from patient where patient_id = @p0", id))
        Dim record As RecordCommunication = Application.OpenForms.OfType(Of RecordCommunication)().Single()
        Assert.StartsWith("Timely Access", Ctl(Of Control)(record, "lblInstructions").Text)
        record.Close()
        ' The TIME row is counted only after the record form has been closed.
        Assert.Equal(1, Scalar("select count(*) from patient_communication where patient_id = @p0 and communication_type = 'TIME'", id))
    End Sub

    <Fact>
    Public Sub CcdSummaryDropOffOpensClinicalSummaryRecord()
        Dim id As Integer = NewContact("First pet?", "fluffy", "ann@example.org")
        Dim frm As New HealthVaultConnect(NewFile(), True, Today.ToShortDateString(), True, "Summ")
        frm.Show()
        Ctl(Of ComboBox)(frm, "cmbOffice").SelectedIndex = 0

        Submit(frm)

        Dim record As RecordCommunication = Application.OpenForms.OfType(Of RecordCommunication)().Single()
        Assert.StartsWith("STAGE 1: clinical Summaries", Ctl(Of Control)(record, "lblInstructions").Text)
        record.Close()
        Assert.Equal(1, Scalar("select count(*) from patient_communication where patient_id = @p0 and communication_type = 'SUMM'", id))
    End Sub

    <Fact>
    Public Sub MissingFileIsReportedByTypeAndNothingIsSent()
        Dim id As Integer = NewContact("First pet?", "fluffy", "ann@example.org")
        ' A fresh GUID file name in the temp folder makes sure the file does not exist.
        Dim missing As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        For Each isCDA As Boolean In {False, True}
            Dim frm As New HealthVaultConnect(missing, isCDA, Today.ToShortDateString(), True, "Time")
            frm.Show()
            Ctl(Of ComboBox)(frm, "cmbOffice").SelectedIndex = 0
            ' The message names CCD when isCDA is True and CCR otherwise; Last is used because the
            ' upload confirmation comes first.
            Assert.Equal("No Known " & If(isCDA, "CCD", "CCR") & " records Found.", Submit(frm).Last())
            frm.Close()
        Next
        ' Neither pass writes a communication row or opens a record form.
        Assert.Equal(0, Scalar("select count(*) from patient_communication where patient_id = @p0", id))
        Assert.Empty(Application.OpenForms.OfType(Of RecordCommunication)())
    End Sub

    <Fact>
    Public Sub EmptyOrShortFieldsAreRefused()
        ' A patient with no contact details makes the form open with empty email, question and
        ' answer boxes.
        NewContact(Nothing, Nothing, Nothing)
        Dim frm As New HealthVaultConnect(NewFile(), False, Today.ToShortDateString(), True, "Time")
        frm.Show()
        ' Checks run in the order email, question, answer length, office, and each Submit reports
        ' only the first one that fails; three characters are refused and six accepted.
        Assert.Equal({"Please enter a email address for the email field."}, Submit(frm))
        Ctl(Of TextBox)(frm, "txtEmailAddress").Text = "ann@example.org"
        Assert.Equal({"Please enter a question for the Secret Question field."}, Submit(frm))
        Ctl(Of TextBox)(frm, "txtSecretQuestion").Text = "First pet?"
        Ctl(Of TextBox)(frm, "txtSecretAnswer").Text = "abc"
        Assert.Equal({"Secret Answer needs to be at least 6 characters long."}, Submit(frm))
        Ctl(Of TextBox)(frm, "txtSecretAnswer").Text = "abcdef"
        Assert.Equal({"Please select the office which this this clinical information is being sent from."}, Submit(frm))
        frm.Close()
    End Sub

End Class
