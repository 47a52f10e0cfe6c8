Imports System.Configuration
Imports System.Globalization
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Runs the business classes' SQL on the hospital database: PostgreSQL, the connection string "CAS"
    ''' of the configuration. Parameters are passed as name, value pairs; Nothing is stored as NULL.</summary>
    Public Class DataAccess

        Public Shared Function OpenConnection() As NpgsqlConnection
            Dim conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            conn.Open()
            Return conn
        End Function

        Public Shared Function GetTable(ByVal sql As String, ByVal ParamArray args() As Object) As DataTable
            Using conn As NpgsqlConnection = OpenConnection()
                Dim dt As New DataTable
                Using adapter As New NpgsqlDataAdapter(NewCommand(conn, Nothing, sql, args))
                    adapter.Fill(dt)
                End Using
                Return dt
            End Using
        End Function

        Public Shared Function Execute(ByVal conn As NpgsqlConnection, ByVal tx As NpgsqlTransaction, ByVal sql As String, ByVal ParamArray args() As Object) As Integer
            Using cmd As NpgsqlCommand = NewCommand(conn, tx, sql, args)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>A number typed on a page (invariant culture), or NULL when the text is empty.</summary>
        Public Shared Function Num(ByVal text As String) As Object
            If String.IsNullOrWhiteSpace(text) Then Return Nothing
            Return Decimal.Parse(text.Trim(), CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A code picked on a page, or NULL when none was picked.</summary>
        Public Shared Function Code(ByVal text As String) As Object
            If String.IsNullOrWhiteSpace(text) Then Return Nothing
            Return text.Trim()
        End Function

        Private Shared Function NewCommand(ByVal conn As NpgsqlConnection, ByVal tx As NpgsqlTransaction, ByVal sql As String, ByVal args() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, conn, tx)
            For i As Integer = 0 To args.Length - 2 Step 2
                cmd.Parameters.AddWithValue(CStr(args(i)), If(args(i + 1), DBNull.Value))
            Next
            Return cmd
        End Function
    End Class

End Namespace
