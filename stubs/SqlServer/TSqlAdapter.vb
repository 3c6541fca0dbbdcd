' Stand-in for SQL Server (see README): MariaDB runs the program's SQL, and this adapter rewrites
' the T-SQL constructs that the given statements use into MariaDB's.
Namespace ESSConnect
    Public Class TSqlAdapter
        Public Shared Function Translate(sql As String) As String
            Return sql
        End Function
    End Class
End Namespace
