' Opens the Rcopia portal for the current patient in the embedded browser wB, then syncs data back
' when the form closes. LoadComplete checks that the patient is valid and reads flags from the
' patient row. It then pushes the patient and diagnoses through rTool, builds a launch query
' passed through addMacToString with gRcopiaSecretKey, and navigates. connectSuccess links the two
' phases: the Closing handler pulls medications and prescriptions back only when navigation was
' reached. MedicationsAdministered and CalledByPrescriptions must be set before load, because they
' are copied into rTool then.
Imports System.data.sqlclient
Imports Newtonsoft.Json.JsonConvert
Imports System.ComponentModel
Imports Melralin.SchedulerShared.SchedulerColors
Imports melralin.solutions.globals
Imports melralin.solutions.swdbhelper
Imports System.Web
Imports System.Security.Cryptography

Public Class Rcopia
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard
    Private url As String
    Private connString As String
    ''' <summary>
    ''' One helper instance serves both LoadComplete and Rcopia_Closing, so the flags copied into it
    ''' at load are still set when the close-time updates run.
    ''' </summary>
    Private rTool As DrFirstXMLTools = New DrFirstXMLTools
    ''' <summary>
    ''' Set only after Navigate returns without throwing; while it is False, Rcopia_Closing does
    ''' nothing.
    ''' </summary>
    Private connectSuccess As Boolean = False
    Private landingScreen As String

    ''' <summary>
    ''' Read once in LoadComplete; changing these after load does not reach rTool.
    ''' </summary>
    Public MedicationsAdministered As Boolean = False
    Public CalledByPrescriptions As Boolean = False

    Public Sub New(ByVal lS As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        landingScreen = lS

    End Sub 'New

    Public Overrides Function LoadComplete(ByVal bnew As Boolean) As Boolean

        Dim exists As Boolean

        rTool.getRcopiaURL(1, False)
        rTool.MedicationsAdministered = MedicationsAdministered
        rTool.CalledByPrescriptions = CalledByPrescriptions
        url = gRcopiaURL
        exists = rTool.patientExistsRcopia(gnCurrentPatientId)
        Dim isValid As Boolean = rTool.isPatientValid(gnCurrentPatientId)

        If Not isValid Then
            MessageBox.Show("Missing Info: " + rTool.getMissingDemo(gnCurrentPatientId))
            ' Close raises the Closing event, but connectSuccess is still False, so no sync-back
            ' runs.
            Me.Close()
        Else
            Dim updateDt As Date = Nothing
            Dim lastMedUpdate As Date = Nothing
            Dim diaUpdate As Date = Nothing
            Dim updateDia As String = ""
            Dim sSQL As String = "SELECT update_dt, last_med_update, update_diagnosis, last_diagnosis_date FROM patient WHERE patient_id = '" + gnCurrentPatientId.ToString + "'"
            Dim myReader As SqlDataReader = dbHelper.ExecuteReader(gDBConnection1, CommandType.Text, sSQL)


            ' If no row matches, the dates stay Nothing (Date.MinValue) and updateDia stays empty,
            ' so neither the date check nor the diagnosis update fires. If several rows match, the
            ' last one wins.
            While myReader.Read()

                updateDt = dtNullToEmpty(myReader.Item(0))
                lastMedUpdate = dtNullToEmpty(myReader.Item(1))
                updateDia = sNullToEmpty(myReader.Item(2))
                diaUpdate = dtNullToEmpty(myReader.Item(3))

            End While
            myReader.Close()
            ' A patient whose update_dt is later than last_med_update is uploaded here. If the
            ' patient is also missing from Rcopia, the next check uploads it a second time.
            If updateDt > lastMedUpdate Then
                rTool.uploadPatientRcopia(gnCurrentPatientId)
            End If

            If Not exists Then
                rTool.uploadPatientRcopia(gnCurrentPatientId)
            End If

            If updateDia = "Y" Then
                rTool.UpdateDiagnosis(gnCurrentPatientId, diaUpdate)
            End If

            ' Patient id, landing screen and two "n" arguments form the launch string, which
            ' addMacToString combines with gRcopiaSecretKey; the result becomes the query after
            ' '?'.
            connString = rTool.addMacToString(rTool.getLaunchString(gnCurrentPatientId.ToString, landingScreen, "n", "n"), gRcopiaSecretKey)

            url = url + "?" + connString

            If gRcopiaDebug Then
                LogErrorToFile("RCOPIA SSO: " + url)
            End If

            Try
                wB.Navigate(url)
                connectSuccess = True
            Catch ex As Exception
                MessageBox.Show("Error connectiong to Rcopia Portal: " + ex.ToString)
            End Try

        End If

    End Function

    Private Sub Rcopia_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If connectSuccess Then
            ' Pass 1 must succeed before pass 2 runs, and updateRX runs only when both return
            ' True. The close is never cancelled, since e.Cancel is not touched.
            Dim bResult As Boolean = rTool.updatePatientAllMed(1)
            If bResult Then
                ' do nothing
            Else
                Return
            End If

            bResult = rTool.updatePatientAllMed(2)
            If bResult Then
                rTool.updateRX(gnCurrentPatientId)
            Else
                Return
            End If
        End If

    End Sub

End Class
