' Stand-in for ADODB (ADO over the Jet/ACE Excel provider): the sheet list of a workbook through
' OpenSchema(adSchemaTables), read by the OleDb stand-in beside this file.
Imports System.Data.OleDb

Namespace Global.ADODB

    Public Enum SchemaEnum
        adSchemaTables = 20
    End Enum

    Public Class Connection
        Private mConn As OleDbConnection

        Public Sub Open(ByVal ConnectionString As String, ByVal UserID As String, ByVal Password As String, ByVal Options As Integer)
            mConn = New OleDbConnection(ConnectionString)
            mConn.Open()
        End Sub

        Public Function OpenSchema(ByVal Schema As SchemaEnum) As Recordset
            ' Schema is ignored and the table list always comes back; ADO returns the rowset of
            ' the schema asked for.
            Return New Recordset With {.Bang = mConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)}
        End Function

        Public Sub Close()
            If mConn Is Nothing Then Exit Sub
            mConn.Close()
            mConn = Nothing
        End Sub
    End Class

    Public Class Recordset
        Friend Bang As DataTable
        Private mDong As Integer

        Public ReadOnly Property EOF As Boolean
            Get
                Return Bang Is Nothing OrElse mDong >= Bang.Rows.Count
            End Get
        End Property

        Public Sub MoveNext()
            mDong += 1
        End Sub

        Public ReadOnly Property Fields(ByVal Name As String) As Field
            Get
                Return New Field With {.Value = Bang.Rows(mDong)(Name)}
            End Get
        End Property

        Public Sub Close()
            Bang = Nothing
        End Sub
    End Class

    Public Class Field
        Public Property Value As Object
    End Class

End Namespace
