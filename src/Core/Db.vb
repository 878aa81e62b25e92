Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>Runs SQL against the site's PostgreSQL database (connection string "CAS" in web.config).</summary>
    Friend Class Db
        Private Shared Function Open() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Return con
        End Function

        Private Shared Function Command(ByVal con As NpgsqlConnection, ByVal sql As String, ByVal values As Object()) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        ''' <summary>Rows of a query; its values are the parameters @p0, @p1, ...</summary>
        Public Shared Function Query(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
            Dim dt As New DataTable
            Using con As NpgsqlConnection = Open(), cmd As NpgsqlCommand = Command(con, sql, values), reader As NpgsqlDataReader = cmd.ExecuteReader()
                dt.Load(reader)
            End Using
            Return dt
        End Function

        ''' <summary>Number of rows a statement changed; its values are the parameters @p0, @p1, ...</summary>
        Public Shared Function Execute(ByVal sql As String, ByVal ParamArray values As Object()) As Integer
            Using con As NpgsqlConnection = Open(), cmd As NpgsqlCommand = Command(con, sql, values)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class
End Namespace
