Namespace Cylaza.Sysatro.CAS.Core
    ' Runs the portal's SQL on the PostgreSQL database of the connection string "CAS";
    ' the values are sent as the parameters @p0, @p1, ... in their order.
    Friend Module DataAccess
        ''' <summary>
        ''' Returns every row at once: DataTable.Load reads the whole reader before the Using block
        ''' closes the connection, so callers can use the table after it is closed.
        ''' </summary>
        Friend Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Using connection As New Npgsql.NpgsqlConnection(ConnectionString()), command As Npgsql.NpgsqlCommand = Prepare(connection, sql, values)
                Dim table As New DataTable
                table.Load(command.ExecuteReader())
                Return table
            End Using
        End Function

        ''' <summary>
        ''' Returns the number of rows affected, so 0 means that no row matched; UpdateProfile
        ''' counts only a result above 0 as saved.
        ''' </summary>
        Friend Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using connection As New Npgsql.NpgsqlConnection(ConnectionString()), command As Npgsql.NpgsqlCommand = Prepare(connection, sql, values)
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' Needs a connection string named "CAS" in the configuration; without one, reading
        ''' ConnectionString fails.
        ''' </summary>
        Private Function ConnectionString() As String
            Return System.Configuration.ConfigurationManager.ConnectionStrings("CAS").ConnectionString
        End Function

        ''' <summary>
        ''' Opens the connection itself, so Query and Execute do not open it. The name p0, p1, ...
        ''' comes from each value's place, which matches the placeholders that Criteria.ToSql
        ''' numbers by their index in the same list. For example, values ("JCH", Nothing) bind p0 =
        ''' "JCH" and p1 = NULL.
        ''' </summary>
        Private Function Prepare(ByVal connection As Npgsql.NpgsqlConnection, ByVal sql As String, ByVal values() As Object) As Npgsql.NpgsqlCommand
            connection.Open()
            Dim command As New Npgsql.NpgsqlCommand(sql, connection)
            For index As Integer = 0 To values.Length - 1
                ' A Nothing value becomes DBNull.Value, so it reaches the database as SQL NULL.
                command.Parameters.AddWithValue("p" & index, If(values(index), DBNull.Value))
            Next
            Return command
        End Function
    End Module
End Namespace
