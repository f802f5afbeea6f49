Imports System.Configuration
Imports System.Reflection
Imports melralin.solutions.globals

''' <summary>
''' The start: Main(patientId, formName, constructor arguments...). Reads the settings from
''' App.config into swglobals, sets the current patient and runs the form named.
''' </summary>
Public Module Startup

    Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(CreateForm(args))
    End Sub

    Public Function CreateForm(ByVal args() As String) As Form
        LoadSettings()
        OpenConnections()
        swglobals.gnCurrentPatientId = CInt(args(0))
        Dim formType As Type = GetType(Startup).Assembly.GetTypes().First(Function(t) String.Compare(t.Name, args(1), True) = 0)
        Dim values As String() = args.Skip(2).ToArray()
        For Each ctor As ConstructorInfo In formType.GetConstructors()
            Dim params As ParameterInfo() = ctor.GetParameters()
            If params.Length = values.Length Then
                Dim converted(values.Length - 1) As Object
                For i As Integer = 0 To values.Length - 1
                    converted(i) = Convert.ChangeType(values(i), params(i).ParameterType)
                Next
                Return CType(ctor.Invoke(converted), Form)
            End If
        Next
        Throw New ArgumentException("No constructor of " & args(1) & " takes " & values.Length & " arguments")
    End Function

    ''' <summary>Opens the program's two connections from gConnectionString.</summary>
    Public Sub OpenConnections()
        swglobals.gDBConnection1 = New SqlClient.SqlConnection(swglobals.gConnectionString)
        swglobals.gDBConnection1.Open()
        swglobals.gDBConnection2 = New SqlClient.SqlConnection(swglobals.gConnectionString)
        swglobals.gDBConnection2.Open()
    End Sub

    ''' <summary>Each appSettings key names a swglobals field of the same name.</summary>
    Public Sub LoadSettings()
        For Each key As String In ConfigurationManager.AppSettings.AllKeys
            Dim field As FieldInfo = GetType(swglobals).GetField(key)
            If field IsNot Nothing Then field.SetValue(Nothing, Convert.ChangeType(ConfigurationManager.AppSettings(key), field.FieldType))
        Next
        If String.IsNullOrEmpty(swglobals.gApplicationExeDirectory) Then swglobals.gApplicationExeDirectory = AppDomain.CurrentDomain.BaseDirectory
        If Not swglobals.gApplicationExeDirectory.EndsWith(IO.Path.DirectorySeparatorChar) Then swglobals.gApplicationExeDirectory &= IO.Path.DirectorySeparatorChar
        If String.IsNullOrEmpty(swglobals.gComputerName) Then swglobals.gComputerName = Environment.MachineName
    End Sub

End Module
