' Stand-in for ADODB with the Microsoft Access driver: the connection and static recordset members
' BrideMex calls. The file named by Dbq= is read through Mono.Data.Sqlite as an SQLite file holding
' the old TreeView table.
Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Class Connection
        Friend cnnSqlite As New Mono.Data.Sqlite.SqliteConnection
        Public Property ConnectionString As String = ""

        ' 1 once open (adStateOpen), else 0.
        Public ReadOnly Property State As Integer
            Get
                Return If(cnnSqlite.State = ConnectionState.Open, 1, 0)
            End Get
        End Property

        Public Sub Open()
            Dim strFile As String = ""
            For Each strPart As String In ConnectionString.Split(";"c)
                If strPart.Trim.StartsWith("Dbq=", StringComparison.OrdinalIgnoreCase) Then strFile = strPart.Trim.Substring(4).Replace("\", "/")
            Next
            If Not IO.File.Exists(strFile) Then Throw New IO.FileNotFoundException("Could not find file '" & strFile & "'.")
            cnnSqlite.ConnectionString = "Data Source=" & strFile
            cnnSqlite.Open()
        End Sub

        Public Sub Close()
            cnnSqlite.Close()
        End Sub
    End Class

    Public Class Field
        Public Property Value As Object
    End Class

    ' A static recordset: every row is read at Open.
    Public Class Recordset
        Private lstRows As New System.Collections.Generic.List(Of Object())
        Private lstNames As New System.Collections.Generic.List(Of String)
        Private intRow As Integer

        ''' <summary>
        ''' intCursor and intLock are ignored: all rows are copied into memory whatever is asked,
        ''' unlike ADODB, which opens the named cursor and lock.
        ''' </summary>
        Public Sub Open(ByVal strSource As String, ByVal cnnSource As Connection, ByVal intCursor As CursorTypeEnum, ByVal intLock As LockTypeEnum)
            lstRows.Clear()
            lstNames.Clear()
            Using cmdSqlite As New Mono.Data.Sqlite.SqliteCommand(strSource, cnnSource.cnnSqlite), rdrSqlite As Mono.Data.Sqlite.SqliteDataReader = cmdSqlite.ExecuteReader()
                For intCol As Integer = 0 To rdrSqlite.FieldCount - 1
                    lstNames.Add(rdrSqlite.GetName(intCol).ToLowerInvariant)
                Next
                Do While rdrSqlite.Read()
                    Dim objRow(rdrSqlite.FieldCount - 1) As Object
                    rdrSqlite.GetValues(objRow)
                    lstRows.Add(objRow)
                Loop
            End Using
            intRow = 0
        End Sub

        Public ReadOnly Property RecordCount As Integer
            Get
                Return lstRows.Count
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return intRow >= lstRows.Count
            End Get
        End Property

        Public Sub MoveFirst()
            intRow = 0
        End Sub

        Public Sub MoveNext()
            ' No EOF check here, unlike ADODB, which raises an error on MoveNext past the last
            ' row.
            intRow += 1
        End Sub

        Public ReadOnly Property Fields(ByVal strName As String) As Field
            Get
                ' Setting Value on the returned Field stores nothing, unlike ADODB.
                Return New Field With {.Value = lstRows(intRow)(lstNames.IndexOf(strName.ToLowerInvariant))}
            End Get
        End Property

        Public Sub Close()
            lstRows.Clear()
        End Sub
    End Class

End Namespace
