''' <summary>
''' Holds application-wide state shared by the forms and modules: the single database connection,
''' command and reader used for one query at a time, plus flags passed between forms.
''' </summary>
Module modGlobal
    Public cnnDB As New SqlServerCe.SqlCeConnection
    Public sqlCommand As New SqlServerCe.SqlCeCommand
    Public sqlReader As SqlServerCe.SqlCeDataReader
    Public intKey As Integer
    Public intParent As Integer
    Public bolDefaults As Boolean
    Public bolOverrideConsole As Boolean = False
    Public bolSession As Boolean = False
    ''' <summary>
    ''' Together with intOverrideResolution, this is a one-shot request that connect reads and then
    ''' clears.
    ''' </summary>
    Public bolOverrideTab As Boolean = False
    Public bolRDPAllowed As Boolean = False
    Public intImageIndex As Integer
    Public bolMouseHandled As Boolean = False
    Public bolUseMasterPassword As Boolean = False
    Public bolLoggedIn As Boolean = False
    Public bolMinimized As Boolean = False
    Public intOverrideResolution As Integer
End Module
