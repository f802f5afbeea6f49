' A Windows Forms dialog that sends a clinical document file for the current patient to
' HealthVault. It collects an email address, a secret question and answer, and an office, then
' runs an external drop-off helper program in the background. Afterwards it reads the
' patient_communication table to learn whether the drop-off succeeded. On load it prefills the
' contact fields from the patient row. Edits to those fields allow a successful drop-off to offer
' saving them back. After a successful drop-off, closing the form opens a RecordCommunication form
' built from the values passed to the constructor.
Imports System.Data.SqlClient
Imports Melralin.Solutions.globals.swglobals
Imports Melralin.Solutions.swdbhelper
Imports System.IO

Public Class HealthVaultConnect
    ''' <summary>
    ''' Set to True by the change handlers of the three contact fields. After a successful drop-off
    ''' it decides whether the user is offered to save the question, answer and email to the patient
    ''' row.
    ''' </summary>
    Dim flag As Boolean = False
    Dim filePath As String
    ''' <summary>
    ''' Becomes True only when the success column read back for this drop-off is "Y". The Closing
    ''' handler checks it to decide whether to open RecordCommunication.
    ''' </summary>
    Private bActionsPerformed As Boolean = False
    ''' <summary>
    ''' Chooses which branch of pbSubmit_Click runs. Each branch passes a different document type
    ''' identifier to the helper and shows a different "not found" message.
    ''' </summary>
    Private _isCDA As Boolean
    ''' <summary>
    ''' _ToDt and _allInfoProvided are not used here beyond being stored and passed unchanged to
    ''' RecordCommunication when the form closes.
    ''' </summary>
    Private _ToDt As String
    Private _allInfoProvided As Boolean
    Private _Type As String
    ''' <summary>
    ''' InitializeComponent must run before any control is touched, which is why the fields are
    ''' stored and the office combo is loaded only after it.
    ''' </summary>
    Public Sub New(ByVal file As String, ByVal isCDA As Boolean, ByVal ToDt As String, ByVal AllInfoProvided As Boolean, ByVal [Type] As String)
        MyBase.new()
        InitializeComponent()
        filePath = file
        _isCDA = isCDA
        _ToDt = ToDt
        _allInfoProvided = AllInfoProvided
        _Type = [Type]

        Me.cmbOffice.LoadComboBox()
    End Sub

    Private Function GetOfficeName() As String
        Return cmbOffice.Text
    End Function
    ''' <summary>
    ''' Quotes a value for a Windows command line so it survives as one argument between the double
    ''' quotes the caller adds. Backslashes are counted rather than copied and written out only once
    ''' the next character is known. Before a double quote they are doubled plus one; before any
    ''' other character they are copied as they are. Nothing yields an empty string.
    ''' </summary>
    Private Shared Function EscapeArgument(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Dim sb As New System.Text.StringBuilder()
        Dim backslashes As Integer = 0
        For Each c As Char In value
            If c = "\"c Then
                backslashes += 1
                Continue For
            End If
            If c = """"c Then
                ' Example: a\"b gives a, then 1 backslash followed by a quote, so 2*1+1 = 3
                ' backslashes are written, producing a\\\"b.
                sb.Append("\"c, backslashes * 2 + 1)
            Else
                sb.Append("\"c, backslashes)
            End If
            sb.Append(c)
            backslashes = 0
        Next
        ' Trailing backslashes are doubled so the closing quote the caller appends is not escaped.
        ' For example, C:\dir\ becomes C:\dir\\.
        sb.Append("\"c, backslashes * 2)
        Return sb.ToString()
    End Function
    ''' <summary>
    ''' Reads from_name from mu_setup; this is used as the sender address in the drop-off arguments.
    ''' Only the first row is read. With no row, or a null value, reading the column throws instead
    ''' of returning a value.
    ''' </summary>
    Private Function GetFromName() As String
        Dim drGeneric As SqlClient.SqlDataReader
        Dim sSQL As String
        Dim strFromName As String = ""
        sSQL = "select from_name from mu_setup"

        drGeneric = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        drGeneric.Read()
        strFromName = CStr(drGeneric("from_name"))
        drGeneric.Close()
        Return strFromName
    End Function
    ''' <summary>
    ''' Unlike GetFromName, this tolerates an empty table: it returns Nothing when no row exists. If
    ''' several rows exist, the last one read wins.
    ''' </summary>
    Private Function GetHealthVaultId() As String
        Dim strHealthVaultId As String = Nothing
        Dim drGeneric As SqlClient.SqlDataReader
        Dim sSQL As String = "Select health_vault_id from mu_setup"
        drGeneric = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        While drGeneric.Read
            strHealthVaultId = sNullToEmpty(drGeneric("health_vault_id"))
        End While
        drGeneric.Close()
        Return strHealthVaultId
    End Function
    ''' <summary>
    ''' Checks run in order and stop at the first failure, showing one message each. The answer must
    ''' be at least 6 characters. In VB, comparing a string with Nothing is also true for an empty
    ''' string, so a blank HealthVault id fails just like a missing one.
    ''' </summary>
    Private Function IsValid() As Boolean
        If txtEmailAddress.Text = "" Then
            MessageBox.Show("Please enter a email address for the email field.")
            Return False
        ElseIf txtSecretQuestion.Text = "" Then
            MessageBox.Show("Please enter a question for the Secret Question field.")
            Return False
        ElseIf txtSecretAnswer.Text = "" Then
            MessageBox.Show("Please enter an answer for the Answer field.")
            Return False
        ElseIf txtSecretAnswer.TextLength < 6 Then
            MessageBox.Show("Secret Answer needs to be at least 6 characters long.")
            Return False
        ElseIf GetHealthVaultId() = Nothing Then
            MessageBox.Show("Please configure your system's HealthVault ID in the ""Administrations"" tap before connecting to the HealthVault.")
            Return False
        ElseIf cmbOffice.Text = "" Then
            MessageBox.Show("Please select the office which this this clinical information is being sent from.")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Both branches below follow the same sequence. They allocate a communication id, run the
    ''' helper and wait for it, then read the success flag for that id. Finally they optionally save
    ''' the contact fields and close the form. The Finally block makes the success check, the
    ''' optional save and Me.Close happen even when starting the helper throws.
    ''' </summary>
    Private Sub pbSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSubmit.Click
        Dim partnerUrl As String 'Partner to activate
        Dim appUrl As String 'Used after the CCR is dropped of to HealthVault
        ' gDebugHealthVault switches both the platform endpoint and the pickup page together
        ' between the pre-production and production HealthVault sites.
        If gDebugHealthVault Then
            partnerUrl = "https://platform.healthvault-ppe.com/platform/wildcat.ashx"
            appUrl = "https://account.healthvault-ppe.com/patientwelcome.aspx"
        Else
            partnerUrl = "https://platform.healthvault.com/platform/wildcat.ashx"
            appUrl = "https://account.healthvault.com/patientwelcome.aspx"
        End If
        If IsValid() Then

            If _isCDA = False Then
                If MessageBox.Show("Do you wish to upload patient information to HealthVault?", "Validation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim drGeneric As SqlClient.SqlDataReader
                    Dim sSQL As String

                    Dim pInfo As New ProcessStartInfo()
                    Dim strFirstName As String = ""
                    Dim strLastName As String = ""
                    ' The query joins patient with mu_setup without a join condition. The loop
                    ' keeps the names from the last row read. If no row matches, both names stay
                    ' empty and the recipient name becomes a single space.
                    sSQL = "Select ccr_path, first_name,last_name from patient,mu_setup WHERE patient_id=" & gnCurrentPatientId.ToString & " "
                    drGeneric = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
                    While drGeneric.Read
                        strFirstName = sNullToEmpty(drGeneric("first_name"))
                        strLastName = sNullToEmpty(drGeneric("last_name"))
                    End While
                    drGeneric.Close()

                    If File.Exists(filePath) Then
                        Dim communicationID As Integer
                        Try
                            ' The new key is passed to the helper as dropOffId and then reused to
                            ' find the patient_communication row holding the result. If GetKey
                            ' throws, communicationID is still 0 when the Finally block queries
                            ' it.
                            communicationID = GetKey("patient_communication", "communication_id")

                            pInfo.FileName = gApplicationExeDirectory & "dopu.exe"
                            ' Free-text values go through EscapeArgument inside double quotes.
                            ' appid and url are appended unquoted, so they must not contain
                            ' spaces. The type identifier here is the one used for non-CDA (CCR)
                            ' files.
                            pInfo.Arguments = "command=dopu" & _
                                    " dropOffId=""" & communicationID.ToString & _
                                    """ patientid=""" & gnCurrentPatientId.ToString & _
                                    """ appid=" & GetHealthVaultId() & _
                                    " url=" & partnerUrl & _
                                    " question=""" & EscapeArgument(txtSecretQuestion.Text) & _
                                    """ answer=""" & EscapeArgument(txtSecretAnswer.Text) & _
                                    """ file=""" & EscapeArgument(filePath) & _
                                    """ name=""" & EscapeArgument(GetOfficeName()) & _
                                    """ type=1e1ccbfc-a55d-4d91-8940-fa2fbf73c195 pickup=" & _
                                    appUrl & " email=email.txt to-addr=""" & EscapeArgument(txtEmailAddress.Text) & _
                                    """ to-name=""" & EscapeArgument(strFirstName & " " & strLastName) & _
                                    """ from-addr=""" & EscapeArgument(GetFromName()) & _
                                    """ from-name=""" & EscapeArgument(GetOfficeName()) & _
                                    """ subject=""Health Information ready for pick-up"" debug=off"


                            pInfo.WindowStyle = ProcessWindowStyle.Hidden

                            Dim pPatientIsUploaded As Process = Process.Start(pInfo)
                            ' WaitForExit blocks the UI thread until the helper exits. This keeps
                            ' the success lookup below from running before the helper has
                            ' finished.
                            pPatientIsUploaded.WaitForExit()


                        Catch ex As Exception
                            LogErrorToFile(ex.ToString)
                            MessageBox.Show(ex.ToString)
                        Finally
                            ' Success is judged only from the database, not from the helper's exit
                            ' code. Only the value "Y" counts; a missing row leaves "N".
                            Dim postedToHealthVault As String = "N"
                            sSQL = "Select success from patient_communication where patient_id = " & gnCurrentPatientId.ToString & " and communication_id = " & communicationID.ToString
                            drGeneric = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
                            While drGeneric.Read
                                postedToHealthVault = sNullToEmpty(drGeneric("success"))
                            End While
                            drGeneric.Close()

                            If postedToHealthVault = "Y" Then
                                bActionsPerformed = True
                                MessageBox.Show("The clinical information was successfully sent to HealthVault.")
                            Else
                                ' On failure the full argument string is logged with the escaped
                                ' secret answer replaced by ***. The escaped form is what appears
                                ' in Arguments, so the plain answer would not always match.
                                LogErrorToFile(Replace(pInfo.Arguments, EscapeArgument(txtSecretAnswer.Text), "***"))
                                MessageBox.Show("Failed. Unsuccessful drop-off to HealthVault.")
                            End If

                            ' The save prompt appears only when a contact field changed and the
                            ' drop-off succeeded. In the UPDATE, single quotes are doubled so the
                            ' values stay inside the SQL string literals.
                            If flag = True And postedToHealthVault = "Y" Then
                                If MessageBox.Show("Do you wish to save this contact information for future use?", "Validation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                    sSQL = "UPDATE patient SET secret_question ='" & Replace(txtSecretQuestion.Text, "'", "''") & "', secret_answer='" & Replace(txtSecretAnswer.Text, "'", "''") & "' , email_address='" & Replace(txtEmailAddress.Text, "'", "''") & "' where patient.patient_id=" & gnCurrentPatientId.ToString
                                    dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSQL)
                                End If
                            End If
                            ' Closing here raises the Closing handler, which opens
                            ' RecordCommunication only if bActionsPerformed was set above.
                            Me.Close()
                        End Try

                    Else
                        MessageBox.Show("No Known CCR records Found.")
                    End If
                End If
            Else
                ' The CDA branch repeats the non-CDA steps. It differs only in the document type
                ' identifier sent to the helper and the "No Known CCD records" message.
                If MessageBox.Show("Do you wish to upload patient information to HealthVault?", "Validation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim drGeneric As SqlClient.SqlDataReader
                    Dim sSQL As String

                    Dim pInfo As New ProcessStartInfo()
                    Dim strFirstName As String = ""
                    Dim strLastName As String = ""
                    sSQL = "Select ccr_path, first_name,last_name from patient,mu_setup WHERE patient_id=" & gnCurrentPatientId.ToString & " "
                    drGeneric = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
                    While drGeneric.Read
                        strFirstName = sNullToEmpty(drGeneric("first_name"))
                        strLastName = sNullToEmpty(drGeneric("last_name"))
                    End While
                    drGeneric.Close()

                    If File.Exists(filePath) Then
                        Dim communicationID As Integer
                        Try
                            communicationID = GetKey("patient_communication", "communication_id")

                            pInfo.FileName = gApplicationExeDirectory & "dopu.exe"
                            ' Same argument layout as the non-CDA branch except for the type
                            ' identifier. A change to one argument string needs the same change in
                            ' the other.
                            pInfo.Arguments = "command=dopu" & _
                                    " dropOffId=""" & communicationID.ToString & _
                                    """ patientid=""" & gnCurrentPatientId.ToString & _
                                    """ appid=" & GetHealthVaultId() & _
                                    " url=" & partnerUrl & _
                                    " question=""" & EscapeArgument(txtSecretQuestion.Text) & _
                                    """ answer=""" & EscapeArgument(txtSecretAnswer.Text) & _
                                    """ file=""" & EscapeArgument(filePath) & _
                                    """ name=""" & EscapeArgument(GetOfficeName()) & _
                                    """ type=9c48a2b8-952c-4f5a-935d-f3292326bf54 pickup=" & _
                                    appUrl & " email=email.txt to-addr=""" & EscapeArgument(txtEmailAddress.Text) & _
                                    """ to-name=""" & EscapeArgument(strFirstName & " " & strLastName) & _
                                    """ from-addr=""" & EscapeArgument(GetFromName()) & _
                                    """ from-name=""" & EscapeArgument(GetOfficeName()) & _
                                    """ subject=""Health Information ready for pick-up"" debug=off"


                            pInfo.WindowStyle = ProcessWindowStyle.Hidden

                            Dim pPatientIsUploaded As Process = Process.Start(pInfo)
                            pPatientIsUploaded.WaitForExit()


                        Catch ex As Exception
                            LogErrorToFile(ex.ToString)
                            MessageBox.Show(ex.ToString)
                        Finally
                            Dim postedToHealthVault As String = "N"
                            sSQL = "Select success from patient_communication where patient_id = " & gnCurrentPatientId.ToString & " and communication_id = " & communicationID.ToString
                            drGeneric = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
                            While drGeneric.Read
                                postedToHealthVault = sNullToEmpty(drGeneric("success"))
                            End While
                            drGeneric.Close()

                            If postedToHealthVault = "Y" Then
                                bActionsPerformed = True
                                MessageBox.Show("The clinical information was successfully sent to HealthVault.")
                            Else
                                LogErrorToFile(Replace(pInfo.Arguments, EscapeArgument(txtSecretAnswer.Text), "***"))
                                MessageBox.Show("Failed. Unsuccessful drop-off to HealthVault.")
                            End If

                            If flag = True And postedToHealthVault = "Y" Then
                                If MessageBox.Show("Do you wish to save this contact information for future use?", "Validation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                    sSQL = "UPDATE patient SET secret_question ='" & Replace(txtSecretQuestion.Text, "'", "''") & "', secret_answer='" & Replace(txtSecretAnswer.Text, "'", "''") & "' , email_address='" & Replace(txtEmailAddress.Text, "'", "''") & "' where patient.patient_id=" & gnCurrentPatientId.ToString
                                    dbHelper.ExecuteNonQuery(gDBConnection1, CommandType.Text, sSQL)
                                End If
                            End If
                            Me.Close()
                        End Try

                    Else
                        MessageBox.Show("No Known CCD records Found.")
                    End If
                End If

            End If

        End If
    End Sub


    ''' <summary>
    ''' Prefills the contact fields from the patient row so a returning patient's question, answer
    ''' and email appear already filled in. The loop keeps the last row, and with no row the fields
    ''' stay as designed.
    ''' </summary>
    Private Sub HealthVaultConnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '' =============================================
        '' get the secret question and answer, if used before
        '' =============================================
        Dim sSQL As String
        Dim drGeneric As SqlClient.SqlDataReader


        sSQL = "select secret_question, secret_answer, email_address from patient where patient.patient_id=" & gnCurrentPatientId.ToString
        drGeneric = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)
        While drGeneric.Read
            txtSecretQuestion.Text = sNullToEmpty(drGeneric("secret_question"))
            txtSecretAnswer.Text = sNullToEmpty(drGeneric("secret_answer"))
            txtEmailAddress.Text = sNullToEmpty(drGeneric("email_address"))
        End While
        drGeneric.Close()
    End Sub

    ''' <summary>
    ''' This handler is attached to ModifiedChanged rather than TextChanged. For the email box, flag
    ''' is set when its Modified state changes.
    ''' </summary>
    Private Sub txtEmailAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailAddress.ModifiedChanged
        flag = True
    End Sub
    Private Sub txtSecretQuestion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecretQuestion.TextChanged
        flag = True
    End Sub
    Private Sub txtSecretAnswer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecretAnswer.TextChanged
        flag = True
    End Sub
    ''' <summary>
    ''' A missing or empty string counts as having spaces, because comparing with Nothing is true
    ''' for both. Otherwise it returns True at the first space character found.
    ''' </summary>
    Public Function HasSpaces(ByVal str As String) As Boolean
        Dim i As Integer

        If str = Nothing Then
            Return True
        End If
        For i = 0 To str.Length - 1 Step 1
            If str(i) = " " Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Opens the follow-up RecordCommunication form only after a successful drop-off, passing
    ''' through the values given to the constructor.
    ''' </summary>
    Private Sub HealthVaultConnect_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The communication type is 2 when the dialog was opened with Type "Summ" and 3 for any
        ' other value, including Nothing.
        Dim [type] As Integer = 3
        If _Type = "Summ" Then
            [type] = 2
        End If
        Dim frm As RecordCommunication
        If bActionsPerformed = True Then
            frm = New RecordCommunication([type], _ToDt, _allInfoProvided)
            CenterWindowInTab(frm)
            frm.Show()
        End If
    End Sub
End Class
