' Stand-in for Oracle's ODP.NET (Oracle.DataAccess.Client), which can't be had here. It holds only
' the members that this program calls and hands every call on to PostgreSQL through Npgsql.
Imports System.Data.Common
Imports Npgsql

Namespace Oracle.DataAccess.Client

    Public Class OracleConnection
        Friend mcnn As New NpgsqlConnection
        Dim mstrConnectionString As String = ""

        ''' <summary>
        ''' Oracle form "User Id=u;Password=p;Data Source=host:port/database", kept as given and
        ''' handed on to Npgsql as Host, Port, Database, Username and Password.
        ''' </summary>
        Public Property ConnectionString() As String
            Get
                Return mstrConnectionString
            End Get
            Set(ByVal value As String)
                mstrConnectionString = value
                Dim objOra As New DbConnectionStringBuilder
                objOra.ConnectionString = value
                Dim objPg As New NpgsqlConnectionStringBuilder
                Dim strSource() As String = CStr(objOra("Data Source")).Split("/"c)
                Dim strHost() As String = strSource(0).Split(":"c)
                objPg.Host = strHost(0)
                If strHost.Length > 1 Then objPg.Port = CInt(strHost(1))
                If strSource.Length > 1 Then objPg.Database = strSource(1)
                objPg.Username = CStr(objOra("User Id"))
                If objOra.ContainsKey("Password") Then objPg.Password = CStr(objOra("Password"))
                mcnn.ConnectionString = objPg.ConnectionString
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return mcnn.State
            End Get
        End Property

        Public Sub Open()
            mcnn.Open()
        End Sub

        Public Sub Close()
            mcnn.Close()
        End Sub
    End Class

    Public Class OracleCommand
        Friend mcmd As New NpgsqlCommand
        Public ReadOnly Parameters As New OracleParameterCollection(Me)

        Public Sub New()
        End Sub

        Public Sub New(ByVal strSQL As String, ByVal cnn As OracleConnection)
            mcmd.CommandText = strSQL
            mcmd.Connection = cnn.mcnn
        End Sub
    End Class

    Public Class OracleParameterCollection
        Dim mobjCmd As OracleCommand

        Friend Sub New(ByVal cmd As OracleCommand)
            mobjCmd = cmd
        End Sub

        ''' <summary>Binds :name in the SQL; callers add them in the order they appear.</summary>
        Public Sub Add(ByVal strName As String, ByVal objValue As Object)
            mobjCmd.mcmd.Parameters.AddWithValue(strName, objValue)
        End Sub
    End Class

    Public Class OracleDataAdapter
        Dim mobjCmd As OracleCommand

        Public Sub New(ByVal cmd As OracleCommand)
            mobjCmd = cmd
        End Sub

        ''' <summary>Column names come back upper case, as Oracle gives unquoted names.</summary>
        Public Function Fill(ByVal dtb As DataTable) As Integer
            Fill = New NpgsqlDataAdapter(mobjCmd.mcmd).Fill(dtb)
            For Each col As DataColumn In dtb.Columns
                col.ColumnName = col.ColumnName.ToUpperInvariant
            Next
        End Function
    End Class

End Namespace
