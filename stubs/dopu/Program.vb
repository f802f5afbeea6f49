' Stands in for dopu.exe, the HealthVault drop-off tool that HealthVaultConnect runs with arguments
' "key=value" (command=dopu dropOffId=<communication_id> patientid=<id> question=... answer=...
' file=<path> ...). It leaves the file with its question and answer in the folder
' dropoff\<dropOffId> beside this exe, then writes the patient_communication row that the form
' reads: success 'Y', or 'N' when the file cannot be dropped off. The connection string is the
' appSettings key gConnectionString of PatientActivities.exe.config beside this exe.
Imports System.Data.SqlClient
Imports System.IO

Namespace Dopu

    Public Class Program

        Public Shared Function Main(ByVal args As String()) As Integer
            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each arg As String In args
                Dim i As Integer = arg.IndexOf("="c)
                If i > 0 Then values(arg.Substring(0, i)) = arg.Substring(i + 1)
            Next
            If Not values.ContainsKey("dropOffId") OrElse Not values.ContainsKey("patientid") Then
                Console.Error.WriteLine("dopu: dropOffId and patientid are needed.")
                Return 2
            End If

            Dim here As String = AppDomain.CurrentDomain.BaseDirectory
            Dim success As String = "N"
            Try
                Dim source As String = If(values.ContainsKey("file"), values("file"), "")
                If File.Exists(source) Then
                    Dim folder As String = Path.Combine(here, "dropoff", values("dropOffId"))
                    Directory.CreateDirectory(folder)
                    File.Copy(source, Path.Combine(folder, Path.GetFileName(source)), True)
                    File.WriteAllLines(Path.Combine(folder, "dropoff.txt"), (From a In args Where Not a.StartsWith("file=", StringComparison.OrdinalIgnoreCase)).ToArray())
                    success = "Y"
                Else
                    Console.Error.WriteLine("dopu: file not found: " & source)
                End If
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Console.Error.WriteLine("dopu: " & ex.Message)
            End Try

            Dim config As XDocument = XDocument.Load(Path.Combine(here, "PatientActivities.exe.config"))
            Dim connectionString As String = (From a In config.Root.Element("appSettings").Elements("add") Where CStr(a.Attribute("key")) = "gConnectionString" Select CStr(a.Attribute("value"))).First()
            Using connection As New SqlConnection(connectionString)
                connection.Open()
                Using command As New SqlCommand("INSERT INTO patient_communication (patient_id, communication_id, create_dt, success) VALUES (@patient_id, @communication_id, @create_dt, @success)", connection)
                    command.Parameters.AddWithValue("@patient_id", CInt(values("patientid")))
                    command.Parameters.AddWithValue("@communication_id", CInt(values("dropOffId")))
                    command.Parameters.AddWithValue("@create_dt", Today)
                    command.Parameters.AddWithValue("@success", success)
                    command.ExecuteNonQuery()
                End Using
            End Using
            Return If(success = "Y", 0, 1)
        End Function

    End Class

End Namespace
