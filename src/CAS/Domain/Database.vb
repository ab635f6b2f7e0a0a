Namespace Cylaza.Mediware.CAS.Domain
    ' Runs the domain's SQL, with its values as parameters @p0, @p1 ..., on the database of the
    ' connection string "QMS" in web.config, through the provider that it names.
    Friend Module Database
        Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            ' The Using block disposes the command and then the connection, even when a call
            ' throws, so each call opens and closes its own connection.
            Using connection As DbConnection = Open(), command As DbCommand = CreateCommand(connection, sql, values)
                ' Load reads every row before the connection closes, so the returned table stays
                ' usable after the call.
                table.Load(command.ExecuteReader())
            End Using
            Return table
        End Function

        Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
            Using connection As DbConnection = Open(), command As DbCommand = CreateCommand(connection, sql, values)
                ' The count of affected rows that ExecuteNonQuery returns is dropped.
                command.ExecuteNonQuery()
            End Using
        End Sub

        Private Function Open() As DbConnection
            Dim settings As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("QMS")
            ' A missing "QMS" entry makes settings Nothing, so this line throws before any
            ' connection is made.
            Dim connection As DbConnection = DbProviderFactories.GetFactory(settings.ProviderName).CreateConnection()
            connection.ConnectionString = settings.ConnectionString
            connection.Open()
            Return connection
        End Function

        Private Function CreateCommand(ByVal connection As DbConnection, ByVal sql As String, ByVal values() As Object) As DbCommand
            Dim command As DbCommand = connection.CreateCommand()
            command.CommandText = sql
            ' Parameters are named by position: the third value becomes @p2, so the SQL must use
            ' the same order.
            For i As Integer = 0 To values.Length - 1
                Dim parameter As DbParameter = command.CreateParameter()
                parameter.ParameterName = "@p" & i
                ' A Nothing value is sent as DBNull so that it reaches the database as SQL NULL.
                parameter.Value = If(values(i), DBNull.Value)
                command.Parameters.Add(parameter)
            Next
            Return command
        End Function
    End Module
End Namespace
