Imports System.Web.Configuration
Imports Mono.Data.Sqlite

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>The lab database (web.config's connection string "LabDB") for the business classes.</summary>
    Friend Module Database

        ''' <summary>
        ''' Each call opens a new connection; the caller owns it and must dispose it, as Fill and
        ''' SaveDcResultEntry do with Using.
        ''' </summary>
        Friend Function Open() As SqliteConnection
            Dim con As New SqliteConnection(WebConfigurationManager.ConnectionStrings("LabDB").ConnectionString)
            con.Open()
            Return con
        End Function

        ''' <summary>A command whose parameters come as name, value pairs.</summary>
        Friend Function Command(ByVal con As SqliteConnection, ByVal sql As String, ByVal ParamArray nameValues() As Object) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, con)
            ' Arguments go in pairs, name then value, so their count must be even: an odd count
            ' makes nameValues(i + 1) run past the end and throw.
            For i As Integer = 0 To nameValues.Length - 1 Step 2
                cmd.Parameters.AddWithValue(nameValues(i), nameValues(i + 1))
            Next
            Return cmd
        End Function

        Friend Function Fill(ByVal sql As String, ByVal ParamArray nameValues() As Object) As DataTable
            Dim table As New DataTable
            ' The adapter runs the command, and both it and the connection are disposed before the
            ' filled table is returned.
            Using con As SqliteConnection = Open(), adapter As New SqliteDataAdapter(Command(con, sql, nameValues))
                adapter.Fill(table)
            End Using
            Return table
        End Function

    End Module
End Namespace
