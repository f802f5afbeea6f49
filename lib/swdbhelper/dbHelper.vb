Imports System.Data.SqlClient

Namespace melralin.solutions.swdbhelper

    ''' <summary>Runs SQL on one of the program's open connections.</summary>
    Public Class dbHelper

        ''' <summary>
        ''' Builds the command that both Execute methods run. It sets the command type and attaches
        ''' any parameters to the given connection.
        ''' </summary>
        Private Shared Function CreateCommand(ByVal connection As SqlConnection, ByVal commandType As CommandType, ByVal commandText As String, ByVal commandParameters As SqlParameter()) As SqlCommand
            Dim cmd As New SqlCommand(commandText, connection)
            cmd.CommandType = commandType
            ' An explicit Nothing skips AddRange. A ParamArray call with no extra arguments passes
            ' an empty array, so no parameters are added.
            If commandParameters IsNot Nothing Then cmd.Parameters.AddRange(commandParameters)
            Return cmd
        End Function

        ''' <summary>The caller closes the reader; the connection stays open.</summary>
        Public Shared Function ExecuteReader(ByVal connection As SqlConnection, ByVal commandType As CommandType, ByVal commandText As String, ByVal ParamArray commandParameters As SqlParameter()) As SqlDataReader
            ' There is no Using here because the reader is returned still open and its rows are
            ' read after this method returns.
            Return CreateCommand(connection, commandType, commandText, commandParameters).ExecuteReader()
        End Function

        Public Shared Function ExecuteNonQuery(ByVal connection As SqlConnection, ByVal commandType As CommandType, ByVal commandText As String, ByVal ParamArray commandParameters As SqlParameter()) As Integer
            ' Using disposes the command after the affected-row count is returned. The connection
            ' itself is left open.
            Using cmd As SqlCommand = CreateCommand(connection, commandType, commandText, commandParameters)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

    End Class

End Namespace
