Imports System.Configuration
Imports MySqlConnector

Namespace ESSConnect
    ''' <summary>
    ''' The data layer every business class reads and writes through. SelectTable and Execute take
    ''' the program's own SQL (written for SQL Server) and hand it to the SQL Server stand-in's
    ''' adapter; Query, ExecuteSql, Scalar and Insert take new SQL written for MariaDB, with each
    ''' value passed as a parameter (? in the text, in order).
    ''' </summary>
    Public Class Connect
        Private Shared mConnectionString As String

        ''' <summary>From the start's App.config (connection string "ESS") unless set.</summary>
        Public Shared Property ConnectionString As String
            Get
                If mConnectionString Is Nothing Then
                    Dim cs As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("ESS")
                    If cs IsNot Nothing Then mConnectionString = cs.ConnectionString
                End If
                Return mConnectionString
            End Get
            Set(value As String)
                mConnectionString = value
            End Set
        End Property

        Public Shared Function GetConnection() As MySqlConnection
            Dim cn As New MySqlConnection(ConnectionString)
            cn.Open()
            Return cn
        End Function

        Private Shared Function NewCommand(cn As MySqlConnection, sql As String, args() As Object) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, cn)
            If args IsNot Nothing Then
                For Each a As Object In args
                    cmd.Parameters.Add(New MySqlParameter With {.Value = If(a, DBNull.Value)})
                Next
            End If
            Return cmd
        End Function

#Region "Given SQL"
        Public Shared Function SelectTable(sql As String) As DataTable
            Return Query(TSqlAdapter.Translate(sql))
        End Function

        Public Shared Function Execute(sql As String) As Integer
            Return ExecuteSql(TSqlAdapter.Translate(sql))
        End Function
#End Region

#Region "New SQL"
        Public Shared Function Query(sql As String, ParamArray args() As Object) As DataTable
            Using cn As MySqlConnection = GetConnection()
                Using da As New MySqlDataAdapter(NewCommand(cn, sql, args))
                    Dim dt As New DataTable
                    da.Fill(dt)
                    Return dt
                End Using
            End Using
        End Function

        Public Shared Function ExecuteSql(sql As String, ParamArray args() As Object) As Integer
            Using cn As MySqlConnection = GetConnection()
                Return NewCommand(cn, sql, args).ExecuteNonQuery()
            End Using
        End Function

        Public Shared Function Scalar(sql As String, ParamArray args() As Object) As Object
            Using cn As MySqlConnection = GetConnection()
                Return NewCommand(cn, sql, args).ExecuteScalar()
            End Using
        End Function

        ''' <summary>Runs an INSERT and returns the new row's AUTO_INCREMENT id.</summary>
        Public Shared Function Insert(sql As String, ParamArray args() As Object) As Integer
            Using cn As MySqlConnection = GetConnection()
                Dim cmd As MySqlCommand = NewCommand(cn, sql, args)
                cmd.ExecuteNonQuery()
                Return CInt(cmd.LastInsertedId)
            End Using
        End Function
#End Region
    End Class
End Namespace
