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
        Return Run(sql, values, Function(cmd) cmd.ExecuteNonQuery())
    End Function

    ''' <summary>The first column of the first row, or Nothing.</summary>
    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Dim value As Object = Run(sql, values, Function(cmd) cmd.ExecuteScalar())
        Return If(TypeOf value Is DBNull, Nothing, value)
    End Function

    ''' <summary>The statement with its values as @p0, @p1, ..., run on a connection of its own.</summary>
    Private Function Run(Of T)(sql As String, values() As Object, execute As Func(Of SqlClient.SqlCommand, T)) As T
        Using cn As SqlClient.SqlConnection = swglobals.OpenConnection()
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Return execute(cmd)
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
    Public Function Ctl(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Clicks the button and lets the window handle what the click posted.</summary>
    Public Sub Click(frm As Form, name As String)
        Ctl(Of Button)(frm, name).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>The last open window of the type.</summary>
    Public Function Opened(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>The texts of a grid column (by index or name) in the rows shown, header left out.</summary>
    Public Function Column(grid As C1.Win.C1FlexGrid.C1FlexGrid, col As Object) As List(Of String)
        Return Enumerable.Range(1, grid.Rows.Count - 1).Where(Function(r) grid.Rows(r).Visible).Select(Function(r) CStr(grid(r, col))).ToList()
    End Function

    Public Sub Pick(combo As ComboBox, text As String)
        combo.SelectedIndex = combo.FindStringExact(text)
    End Sub

    Public Sub Raise(ctrl As Control, method As String, e As EventArgs)
        ctrl.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, {e})
    End Sub

    ''' <summary>Types text into a grid cell as the user does: F2, the editor, Enter.</summary>
    Public Sub EditCell(grid As C1.Win.C1FlexGrid.C1FlexGrid, row As Integer, col As String, text As String)
        grid.GetType().GetMethod("MoveTo", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {row, grid.Cols(col).Index})
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.F2))
        Dim editor As Control = grid.Controls.Cast(Of Control)().First(Function(x) TypeOf x Is ComboBox OrElse TypeOf x Is TextBox)
        If TypeOf editor Is ComboBox Then Pick(CType(editor, ComboBox), text) Else editor.Text = text
        Raise(editor, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>A new patient row, its id used by no patient, case or visit yet, made current as the start does.</summary>
    Public Function NewPatient(Optional firstName As String = "Test", Optional lastName As String = "Patient") As Integer
        Dim id As Integer = CInt(Scalar("SELECT ISNULL(MAX(patient_id), 0) + 1 FROM (SELECT patient_id FROM dbo.patient UNION ALL SELECT patient_id FROM dbo.cases UNION ALL SELECT patient_id FROM dbo.visits) x"))
        Exec("INSERT INTO dbo.patient (patient_id, first_name, last_name) VALUES (@p0, @p1, @p2)", id, firstName, lastName)
        swglobals.gnCurrentPatientId = id
        Return id
    End Function

    ''' <summary>Clicks the button that opens the SNOMED look-up and picks the first concept found for the words.</summary>
    Public Function PickConcept(frm As Form, button As String, words As String) As List(Of String)
        Return AnswerDialogs(Sub() Ctl(Of Button)(frm, button).PerformClick(), DialogResult.OK,
                             Sub(dlg)
                                 Ctl(Of TextBox)(dlg, "txtSearch").Text = words
                                 Ctl(Of Button)(dlg, "pbSearch").PerformClick()
                             End Sub)
    End Function

End Module
