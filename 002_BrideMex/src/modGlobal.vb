Imports System.Data.SqlServerCe

''' <summary>
''' Module-wide shared state: an ADO connection and recordset, a SQL CE connection, command and
''' reader, and a page counter.
''' </summary>
Module modGlobal
    Public rst As New ADODB.Recordset
    Public cnnOldDB As New ADODB.Connection
    Public sqlReader As System.Data.SqlServerCe.SqlCeDataReader
    Public cnnDB As New SqlCeConnection
    Public sqlCommand As New SqlCeCommand
    Public intPage As Integer = 1
End Module
