Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports melralin.solutions.globals

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the SQL Server stand-in once in the test process on a free port with a new folder,
''' sets the globals as the start does, and closes the dialogs a path opens.
''' </summary>
Public Module TestSupport

    Private server As SqlServerStandIn.TdsServer

    Public ReadOnly Property RepoRoot As String
        Get
            Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(dir, "db", "schema.sql"))
                dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
            Loop
            Return dir
        End Get
    End Property

    Public Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    ''' <summary>Starts the database (once) and opens the connections as the start does.</summary>
    Public Sub StartDatabase()
        If server Is Nothing Then
            Dim port As Integer = FreePort()
            Dim dataDir As String = Path.Combine(Path.GetTempPath(), "pa-tests-" & Guid.NewGuid().ToString("N"))
            server = SqlServerStandIn.TdsServer.Start(port, dataDir, Path.Combine(RepoRoot, "db"))
            melralin.solutions.chirowrite.patientactivities.Startup.LoadSettings()
            swglobals.gConnectionString = "Data Source=127.0.0.1," & port & ";Initial Catalog=clinic;User ID=sa;Password=sa;Pooling=false"
            melralin.solutions.chirowrite.patientactivities.Startup.OpenConnections()
        End If
    End Sub

    ''' <summary>Runs a statement on the test's own connection.</summary>
    Public Function Exec(sql As String, ParamArray values() As Object) As Integer
        Using cn As New SqlClient.SqlConnection(swglobals.gConnectionString)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>The first column of the first row, or Nothing.</summary>
    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using cn As New SqlClient.SqlConnection(swglobals.gConnectionString)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Dim value As Object = cmd.ExecuteScalar()
            Return If(TypeOf value Is DBNull, Nothing, value)
        End Using
    End Function

    ''' <summary>
    ''' Runs the action; each modal window that opens meanwhile (MessageBox or dialog) is answered
    ''' with the given result and closed. Returns their texts (a MessageBox's message).
    ''' </summary>
    Public Function AnswerDialogs(action As Action, Optional answer As DialogResult = DialogResult.OK, Optional onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer() With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If frm.Modal AndAlso frm.Visible Then
                                           Dim field As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           texts.Add(If(field IsNot Nothing, CStr(field.GetValue(frm)), frm.Text))
                                           If onDialog IsNot Nothing AndAlso field Is Nothing Then onDialog(frm)
                                           frm.DialogResult = answer
                                           frm.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>A control of a form by its name (the Designer's controls are Friend, so tests reach them this way).</summary>
    Public Function Ctl(Of T As Control)(frm As Form, name As String) As T
        Return CType(frm.Controls.Find(name, True).Single(), T)
    End Function

End Module
