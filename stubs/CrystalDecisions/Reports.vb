' Stands in for the Crystal Reports runtime (CrystalDecisions.CrystalReports.Engine, .Shared and
' .ReportSource). A report keeps the tables and parameter values it is given and writes them out
' as a plain text page: its name, its parameters, then each table's rows. Layout files (.rpt) are
' not read; sections exist only as the numbered places the typed report classes ask for.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly myTables As New List(Of DataTable)
        Private ReadOnly myReportDefinition As New ReportDefinition
        Private ReadOnly myDataDefinition As New DataDefinition
        Private myFileName As String = ""

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return myReportDefinition
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return myDataDefinition
            End Get
        End Property

        ''' <summary>The name shown at the top of the page: the report file's name without folder or extension.</summary>
        Protected Overridable Function ReportName() As String
            Return Path.GetFileNameWithoutExtension(myFileName)
        End Function

        Public Sub Load(ByVal fileName As String)
            myFileName = fileName
        End Sub

        ''' <summary>Takes every table of a DataSet, or one DataTable, in place of what was given before.</summary>
        Public Sub SetDataSource(ByVal dataSource As Object)
            myTables.Clear()
            If TypeOf dataSource Is DataSet Then
                For Each t As DataTable In CType(dataSource, DataSet).Tables
                    myTables.Add(t)
                Next
            ElseIf TypeOf dataSource Is DataTable Then
                myTables.Add(CType(dataSource, DataTable))
            Else
                Throw New ArgumentException("The report takes a DataSet or a DataTable.")
            End If
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            myDataDefinition.ParameterFields(name).Value = value
        End Sub

        Public Function ExportToStream(ByVal formatType As ExportFormatType) As Stream
            Return New MemoryStream(Encoding.UTF8.GetBytes(TextPage(formatType)))
        End Function

        Private Function TextPage(ByVal formatType As ExportFormatType) As String
            If formatType <> ExportFormatType.Text Then
                Throw New NotSupportedException("Only text export is available.")
            End If
            Dim sb As New StringBuilder
            sb.AppendLine("Report: " & ReportName())
            For Each p As ParameterFieldDefinition In myDataDefinition.ParameterFields.All
                sb.AppendLine(p.Name & ": " & CellText(p.Value))
            Next
            For Each t As DataTable In myTables
                sb.AppendLine()
                sb.AppendLine(t.TableName & " (" & t.Rows.Count & " rows)")
                sb.AppendLine(String.Join(vbTab, (From c As DataColumn In t.Columns Select c.ColumnName).ToArray()))
                For Each r As DataRow In t.Rows
                    sb.AppendLine(String.Join(vbTab, (From v In r.ItemArray Select CellText(v)).ToArray()))
                Next
            Next
            Return sb.ToString()
        End Function

        Private Shared Function CellText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then
                Return ""
            End If
            Return value.ToString()
        End Function

    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String = ""

        ''' <summary>
        ''' The parameters' names are in the layout file, which is not read: a typed report's accessor
        ''' Parameter_X (which reaches its parameter by position) gives that parameter the name X.
        ''' </summary>
        Public Sub New()
            For Each p As Reflection.PropertyInfo In [GetType]().GetProperties()
                If p.Name.StartsWith("Parameter_") AndAlso p.PropertyType Is GetType(IParameterField) Then
                    CType(p.GetValue(Me), IParameterField).Name = p.Name.Substring("Parameter_".Length)
                End If
            Next
        End Sub

        Protected Overrides Function ReportName() As String
            Return Path.GetFileNameWithoutExtension(ResourceName)
        End Function

    End Class

    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections() As New Sections
    End Class

    ''' <summary>The sections a typed report reaches by position; one is made for each position asked for.</summary>
    Public Class Sections
        Private ReadOnly myItems As New List(Of Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                While myItems.Count <= index
                    myItems.Add(New Section)
                End While
                Return myItems(index)
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields() As New ParameterFieldDefinitions
    End Class

    ''' <summary>The report's parameters, reached by position or by name; a parameter is made when first asked for.</summary>
    Public Class ParameterFieldDefinitions
        Private ReadOnly myItems As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                While myItems.Count <= index
                    myItems.Add(New ParameterFieldDefinition With {.Name = "Parameter" & (myItems.Count + 1)})
                End While
                Return myItems(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As ParameterFieldDefinition
            Get
                Dim p As ParameterFieldDefinition = myItems.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then
                    p = New ParameterFieldDefinition With {.Name = name}
                    myItems.Add(p)
                End If
                Return p
            End Get
        End Property

        Friend ReadOnly Property All() As List(Of ParameterFieldDefinition)
            Get
                Return myItems
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Public Property Name As String Implements IParameterField.Name
        Public Property Value As Object Implements IParameterField.Value
    End Class

End Namespace

Namespace CrystalDecisions.Shared

    Public Interface IParameterField
        Property Name As String
        Property Value As Object
    End Interface

    Public Enum ExportFormatType
        Text
    End Enum

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class

End Namespace
