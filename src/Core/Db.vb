Imports System.Configuration
Imports System.Globalization
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' Runs parameterised SQL on the database that the connection string "CAS" names. Values are
    ''' given in order and named @p0, @p1, ... in the SQL; Nothing is sent as NULL.
    ''' </summary>
    Friend Module Db

        Function Open() As NpgsqlConnection
            Dim conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            conn.Open()
            Return conn
        End Function

        Function Command(ByVal conn As NpgsqlConnection, ByVal tx As NpgsqlTransaction, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, conn, tx)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using conn As NpgsqlConnection = Open(), da As New NpgsqlDataAdapter(Command(conn, Nothing, sql, values))
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>A number as the page posts it: "" is 0; anything else must parse (invariant culture).</summary>
        Function Num(ByVal text As String) As Decimal
            If String.IsNullOrWhiteSpace(text) Then Return 0
            Return Decimal.Parse(text.Trim(), NumberStyles.Number, CultureInfo.InvariantCulture)
        End Function

    End Module

End Namespace
