<Assembly: CloseForms>

''' <summary>
''' What every test needs: a fresh Connections database made from the shipped schema, NortaRex's frmMain
''' started as My.Application starts it, and answers to the modal dialogs the code opens.
''' </summary>
Public Module Support
    ''' <summary>
    ''' One "title|text" entry per answered modal dialog, in the order answered.
    ''' </summary>
    Public Dialogs As New List(Of String)
    ''' <summary>
    ''' Answers wait here and are used first in, first out, one per dialog.
    ''' </summary>
    Private dlgHandlers As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' A Forms timer still ticks while a modal dialog runs its own message loop, so it can answer
    ''' dialogs that block the test.
    ''' </summary>
    Private WithEvents tmrDialog As New Timer With {.Interval = 100}
    ''' <summary>
    ''' Dialogs already answered, so one still open on the next tick is not given a second handler.
    ''' </summary>
    Private frmsHandled As New HashSet(Of Form)

    Public ReadOnly Property DatabasePath As String
        Get
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "BrimeRen Remote Desktops", "Connections.sdf")
        End Get
    End Property

    Public Sub FreshDatabase()
        ' On Mono, ApplicationData follows XDG_CONFIG_HOME, so each call gives DatabasePath a new,
        ' empty folder.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", IO.Path.Combine(IO.Path.GetTempPath(), "nortarex-" & Guid.NewGuid().ToString("N")))
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(DatabasePath))
        Sql(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Connections.sql")))
        ' Closes the application's shared connection and resets its globals and settings, so
        ' nothing from the previous test carries over.
        If NortaRex.modGlobal.cnnDB.State = ConnectionState.Open Then NortaRex.modGlobal.cnnDB.Close()
        NortaRex.modGlobal.intKey = 0
        NortaRex.modGlobal.intParent = 0
        NortaRex.modGlobal.bolDefaults = False
        NortaRex.modGlobal.bolOverrideTab = False
        NortaRex.modGlobal.bolUseMasterPassword = False
        NortaRex.modGlobal.bolLoggedIn = False
        NortaRex.My.MySettings.Default.Reset()
        dlgHandlers.Clear()
        frmsHandled.Clear()
        Dialogs.Clear()
    End Sub

    ''' <summary>
    ''' Each call opens and closes its own connection, apart from the application's cnnDB, and
    ''' returns the affected row count.
    ''' </summary>
    Public Function Sql(ByVal strSql As String) As Integer
        Using cnn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DatabasePath)
            cnn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(strSql, cnn)
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

    Public Function Scalar(ByVal strSql As String) As Object
        Using cnn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DatabasePath)
            cnn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(strSql, cnn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Function StartMain() As NortaRex.frmMain
        Dim frm As NortaRex.frmMain = NortaRex.My.MyProject.Forms.frmMain
        frm.Show()
        ' Lets the form's Load and queued messages run before the test looks at it.
        Pump(300)
        Return frm
    End Function

    ''' <summary>
    ''' Processes window messages for at least intMS milliseconds, sleeping 10 ms between rounds.
    ''' </summary>
    Public Sub Pump(ByVal intMS As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < intMS
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Call this before the code that shows the dialog, since ShowDialog blocks the test thread
    ''' until a handler closes it.
    ''' </summary>
    Public Sub OnDialog(ByVal handler As Action(Of Form))
        dlgHandlers.Enqueue(handler)
        tmrDialog.Start()
    End Sub

    Private Sub tmrDialog_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrDialog.Tick
        frmsHandled.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        ' LastOrDefault takes the most recently opened modal form not yet answered.
        Dim frmDialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not frmsHandled.Contains(f))
        If frmDialog Is Nothing OrElse dlgHandlers.Count = 0 Then Exit Sub
        frmsHandled.Add(frmDialog)
        ' The dialog's message text is recorded only when its type has a private msgbox_text
        ' field; otherwise it is empty.
        Dim fldText = frmDialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dialogs.Add(frmDialog.Text & "|" & If(fldText Is Nothing, "", fldText.GetValue(frmDialog)))
        Dim handler As Action(Of Form) = dlgHandlers.Dequeue()
        ' The timer stops once the queue is empty, and a later OnDialog starts it again.
        If dlgHandlers.Count = 0 Then tmrDialog.Stop()
        handler(frmDialog)
    End Sub
End Module

''' <summary>
''' Disposes the forms each test leaves open, so that the next test starts with none and none is left to be
''' finalized when the test domain unloads (Mono's ToolStripTextBox finalizer then throws and ends the run).
''' </summary>
Public Class CloseFormsAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Public Overrides Sub After(ByVal methodUnderTest As Reflection.MethodInfo)
        ' ToList copies the collection first, because each Dispose removes a form from OpenForms
        ' during the loop.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            frm.Dispose()
        Next
    End Sub
End Class
