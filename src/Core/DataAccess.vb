Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Runs SQL against the database named by the "Radiology" connection string of the site's
    ''' web.config. Values go in as parameters @p0, @p1, ... in the order given.
    ''' </summary>
    Friend Class DataAccess

        ''' <summary>
        ''' Each call opens a new connection from the "Radiology" connection string, and the
        ''' caller's Using block disposes it, so no two queries share a connection.
        ''' </summary>
        Private Shared Function Open() As NpgsqlConnection
            Dim conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Radiology").ConnectionString)
            conn.Open()
            Return conn
        End Function

        Private Shared Function Command(ByVal conn As NpgsqlConnection, ByVal sql As String, ByVal values As Object()) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Fill reads every row into a new DataTable. The adapter and the connection are both
        ''' disposed before the table is returned.
        ''' </summary>
        Public Shared Function GetDataTable(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
            Dim dt As New DataTable
            Using conn As NpgsqlConnection = Open(), adapter As New NpgsqlDataAdapter(Command(conn, sql, values))
                adapter.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' ExecuteScalar gives the first column of the first row, or Nothing when the query returns
        ''' no row.
        ''' </summary>
        Public Shared Function GetValue(ByVal sql As String, ByVal ParamArray values As Object()) As Object
            Using conn As NpgsqlConnection = Open()
                Return Command(conn, sql, values).ExecuteScalar()
            End Using
        End Function

        ''' <summary>
        ''' Returns the number of rows changed, which SaveUpdateResultLock compares with zero.
        ''' </summary>
        Public Shared Function Execute(ByVal sql As String, ByVal ParamArray values As Object()) As Integer
            Using conn As NpgsqlConnection = Open()
                Return Command(conn, sql, values).ExecuteNonQuery()
            End Using
        End Function

    End Class

End Namespace
