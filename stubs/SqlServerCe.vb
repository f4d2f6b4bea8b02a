' Stand-in for SQL Server Compact (System.Data.SqlServerCe): the connection, command and reader
' members the programs call, handed on to Mono.Data.Sqlite on the file named by "Data Source".
Namespace System.Data.SqlServerCe

    ''' <summary>
    ''' Each wrapper holds one Mono.Data.Sqlite object and forwards to it; the command's Connection
    ''' setter points its SQLite command at the connection's cnnSqlite, and ExecuteReader wraps the
    ''' SQLite reader that results.
    ''' </summary>
    Public Class SqlCeConnection
        Friend cnnSqlite As New Mono.Data.Sqlite.SqliteConnection
        Public Property ConnectionString As String = ""

        Public ReadOnly Property State As ConnectionState
            Get
                Return cnnSqlite.State
            End Get
        End Property

        ' Native SQLite does not see MONO_IOMAP, so the backslashes become '/'. Password has no
        ' SQLite counterpart and is dropped. A missing file fails as SQL CE's Open does.
        Public Sub Open()
            Dim strFile As String = ""
            For Each strPart As String In ConnectionString.Split(";"c)
                If strPart.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then strFile = strPart.Trim.Substring(12).Replace("\", "/")
            Next
            If Not IO.File.Exists(strFile) Then Throw New IO.FileNotFoundException("The database file cannot be found. Check the path to the database. [ Data Source = " & strFile & " ]")
            cnnSqlite.ConnectionString = "Data Source=" & strFile
            cnnSqlite.Open()
        End Sub

        Public Sub Close()
            cnnSqlite.Close()
        End Sub
    End Class

    Public Class SqlCeCommand
        Private cmdSqlite As New Mono.Data.Sqlite.SqliteCommand
        Private cnnCe As SqlCeConnection
        Public ReadOnly Property Parameters As New SqlCeParameterCollection(cmdSqlite)

        Public Sub New()
        End Sub

        Public Sub New(ByVal strSql As String)
            cmdSqlite.CommandText = strSql
        End Sub

        Public Property CommandText As String
            Get
                Return cmdSqlite.CommandText
            End Get
            Set(ByVal value As String)
                cmdSqlite.CommandText = value
            End Set
        End Property

        Public Property Connection As SqlCeConnection
            Get
                Return cnnCe
            End Get
            Set(ByVal value As SqlCeConnection)
                cnnCe = value
                ' Setting Nothing throws a NullReferenceException in this stub, whereas SQL CE's
                ' command accepts a null connection.
                cmdSqlite.Connection = value.cnnSqlite
            End Set
        End Property

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(cmdSqlite.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return cmdSqlite.ExecuteNonQuery()
        End Function
    End Class

    Public Class SqlCeParameterCollection
        Private cmdSqlite As Mono.Data.Sqlite.SqliteCommand

        Friend Sub New(ByVal cmdOwner As Mono.Data.Sqlite.SqliteCommand)
            cmdSqlite = cmdOwner
        End Sub

        Public Sub AddWithValue(ByVal strName As String, ByVal objValue As Object)
            cmdSqlite.Parameters.AddWithValue(strName, objValue)
        End Sub
    End Class

    Public Class SqlCeDataReader
        Private rdrSqlite As Mono.Data.Sqlite.SqliteDataReader

        Friend Sub New(ByVal rdrOwner As Mono.Data.Sqlite.SqliteDataReader)
            rdrSqlite = rdrOwner
        End Sub

        Public Function Read() As Boolean
            Return rdrSqlite.Read()
        End Function

        ' SQLite hands integers back as Long; SQL CE's int columns come as Integer.
        Default Public ReadOnly Property Item(ByVal strName As String) As Object
            Get
                Dim objValue As Object = rdrSqlite(strName)
                If TypeOf objValue Is Long AndAlso CLng(objValue) >= Integer.MinValue AndAlso CLng(objValue) <= Integer.MaxValue Then Return CInt(objValue)
                Return objValue
            End Get
        End Property

        Public Sub Close()
            rdrSqlite.Close()
        End Sub
    End Class

End Namespace
