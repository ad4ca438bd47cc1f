Imports System.Data.SqlClient

''' <summary>
''' Runs one SQL batch against the server and database that csb names. Every call opens its own
''' connection; SqlClient's pool keeps the physical login between calls. csb itself is not changed.
''' </summary>
Public Class MyMSSQLClass

    ''' <summary>
    ''' Returns the first result set of the batch, or an empty table when it has none. errcode is 0
    ''' on success, otherwise the SQL Server error number (or -1 for any other failure); the table
    ''' is then empty or partly filled, never Nothing.
    ''' </summary>
    Public Shared Function ExecuteSQLCommandWithDataTableResult(ByVal csb As SqlConnectionStringBuilder, ByVal sqlquery As String, ByVal timeout As Integer, ByRef errcode As Integer) As DataTable
        Dim dt As New DataTable
        errcode = 0

        Try
            Using sqlconn As New SqlConnection(csb.ConnectionString)
                Using sqlcmd As New SqlCommand(sqlquery, sqlconn) With {.CommandTimeout = timeout}
                    Using adapter As New SqlDataAdapter(sqlcmd)
                        adapter.Fill(dt)
                    End Using
                End Using
            End Using
        Catch ex As SqlException
            errcode = If(ex.Number <> 0, ex.Number, -1)
            Console.Error.WriteLine(ex.Message)
        Catch ex As Exception
            errcode = -1
            Console.Error.WriteLine(ex.Message)
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Returns the number of rows the batch changed, or -1 when it failed.
    ''' </summary>
    Public Shared Function ExecuteSQLCommandWithIntResult(ByVal csb As SqlConnectionStringBuilder, ByVal sqlquery As String, ByVal timeout As Integer) As Integer
        Try
            Using sqlconn As New SqlConnection(csb.ConnectionString)
                Using sqlcmd As New SqlCommand(sqlquery, sqlconn) With {.CommandTimeout = timeout}
                    sqlconn.Open()
                    Return sqlcmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return -1
        End Try
    End Function

End Class
