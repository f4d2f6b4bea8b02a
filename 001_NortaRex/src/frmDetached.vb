Imports VncSharp

''' <summary>
''' Holds one session control taken from a tab of frmMain.tabSess. The system menu carries the
''' reattach and VNC commands.
''' </summary>
Public Class frmDetached

    '-------------------------------------------------------------------------------------------------------------------
    ' filename:     frmDetached.vb
    ' version:      1.0
    '
    ' description:  This holds a tabpage when it is detached from the tabSess tabcontrol on frmMain
    '
    '-------------------------------------------------------------------------------------------------------------------


    '-------------------------------------------------------------------------------------------------------------------
    ' Private Const int WM_SYSCOMMAND
    '
    ' description:  Constant used to override the system menu
    '-------------------------------------------------------------------------------------------------------------------
    Private Const WM_SYSCOMMAND As Integer = &H112

    '-------------------------------------------------------------------------------------------------------------------
    ' Private Const long MF_SEPERATOR
    '
    ' description:  Constant used to add MF_SEPERATOR to the system menu
    '-------------------------------------------------------------------------------------------------------------------
    Private Const MF_SEPERATOR As Long = &H800

    '-------------------------------------------------------------------------------------------------------------------
    ' Private int intImage
    '
    ' description:  This holds the Image Index of the connection for the Icon displayed on this Form
    '-------------------------------------------------------------------------------------------------------------------
    Private intImage As Integer

    '-------------------------------------------------------------------------------------------------------------------
    ' Private string strText
    '
    ' description:  This holds the title of the tabpage
    '-------------------------------------------------------------------------------------------------------------------
    Private strText As String

    '-------------------------------------------------------------------------------------------------------------------
    ' Private Declare Function GetSystemMenu
    '
    ' description:  This is a declaration of a Windows OS function we need to override the system menu
    '-------------------------------------------------------------------------------------------------------------------
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As Integer, ByVal bRevert As Boolean) As Integer

    '-------------------------------------------------------------------------------------------------------------------
    ' Private Declare Function AppendMenu
    '
    ' description:  This is a declaration of a Windows OS function we need to add to the system menu
    '-------------------------------------------------------------------------------------------------------------------
    Private Declare Function AppendMenu Lib "user32" Alias "AppendMenuA" (ByVal hMenu As Integer, ByVal wFlags As Integer, _
        ByVal wIDNewItem As Integer, ByVal lpNewItem As String) As Integer

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Form object Load
    '
    ' description:  This adds a menu item when loading, so you can reattach the connection to the tabControl
    '               Adds options to send Ctrl+Alt+Del, Ctrl+Esc and Alt+F4 and to refresh the screen of VNC Connections
    '               Saves the imageindex in 'intImage' and the Text in 'strText' for later reuse,
    '               when re-attached to the tabControl
    '               Restores the last known position of this form, also when maximised
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub frmDetached_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With bRevert False this returns the window's own copy of the system menu, which the
        ' AppendMenu calls below extend.
        Dim intSystemMenu As Integer = GetSystemMenu(Me.Handle.ToInt32, False)

        ' Add seperator and option
        AppendMenu(intSystemMenu, MF_SEPERATOR, 0, "")
        ' The IDs 1000 to 1004 given here are the values WndProc matches in WParam, so both places
        ' must change together.
        AppendMenu(intSystemMenu, 0, 1000, "(Re)Attach to BrimeRen Remote Desktops")
        ' The key and refresh items 1001 to 1004 are only added under this test. Their handlers
        ' cast Controls(0).Controls(0) to RemoteDesktop.
        If intImageIndex = 3 Then       ' VNC connection
            ' Add seperator and option
            AppendMenu(intSystemMenu, MF_SEPERATOR, 0, "")
            AppendMenu(intSystemMenu, 0, 1001, "Send Ctrl+Alt+Del")
            AppendMenu(intSystemMenu, 0, 1002, "Send Ctrl+Esc")
            AppendMenu(intSystemMenu, 0, 1003, "Send Alt+F4")
            AppendMenu(intSystemMenu, MF_SEPERATOR, 0, "")
            AppendMenu(intSystemMenu, 0, 1004, "Refresh Screen")
        End If

        ' We need to save this in Memory, because it's shared
        intImage = intImageIndex
        ' The title is stored before the suffix is added below, so a reattached tab gets the plain
        ' title back.
        strText = Me.Text

        Me.Text = Me.Text & " - BrimeRen Remote Desktops (Detached Tab)"
        ' Loads the icon file named after the image index, for example Icons\3.ico under the
        ' startup folder, so that file must exist.
        Me.Icon = New Icon(Application.StartupPath & "\Icons\" & intImage & ".ico")

        If Me.WindowState = FormWindowState.Maximized Then    ' Can't change the startposition when maximized
            ' The window is switched to Normal so the saved position becomes its restore position,
            ' and is then maximized again.
            Me.WindowState = FormWindowState.Normal
            Me.Location = New Point(My.Settings.DetachedX, My.Settings.DetachedY)
            Me.WindowState = FormWindowState.Maximized
        Else
            ' Set to last known position
            Me.Location = New Point(My.Settings.DetachedX, My.Settings.DetachedY)
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Function:     WndProc
    '
    ' description:  Trap the system commands
    '
    '               - reattach connection to tabControl1
    '               - keyboardstrokes on VNC connections
    '               - Refresh screen on VNC connection by forcing a redraw of the complete screen
    '-------------------------------------------------------------------------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim newTab As TabPage
        Dim myViewer As RemoteDesktop

        ' Base processing runs first for every message. The custom menu IDs are acted on
        ' afterwards.
        MyBase.WndProc(m)
        If m.Msg = WM_SYSCOMMAND Then   ' if we want to customize the System menu
            Select Case m.WParam.ToInt32
                Case 1000
                    ' Reattach detached TAB Page
                    newTab = New TabPage
                    ' Uses the index stored at load, not the shared intImageIndex, which may have
                    ' changed since then.
                    newTab.ImageIndex = intImage
                    newTab.Text = strText
                    newTab.Name = Me.Name
                    ' Adding the control to the new tab takes it off this form. This must happen
                    ' before Dispose below, or the session control would be disposed along with
                    ' the form.
                    newTab.Controls.Add(Me.Controls(0))
                    frmMain.tabSess.TabPages.Add(newTab)

                    ' Activate recontructed tab
                    frmMain.tabSess.SelectedTab = newTab
                    Me.Dispose()
                Case 1001
                    ' Send Ctrl+Alt+Del to VNC Connection
                    myViewer = Me.Controls(0).Controls(0)
                    If myViewer.IsConnected Then
                        myViewer.SendSpecialKeys(SpecialKeys.CtrlAltDel)
                    End If
                Case 1002
                    ' Send Ctrl+Esc to VNC Connection
                    myViewer = Me.Controls(0).Controls(0)
                    If myViewer.IsConnected Then
                        myViewer.SendSpecialKeys(SpecialKeys.CtrlEsc)
                    End If
                Case 1003
                    ' Send Alt+F4 to VNC Connection
                    myViewer = Me.Controls(0).Controls(0)
                    If myViewer.IsConnected Then
                        myViewer.SendSpecialKeys(SpecialKeys.AltF4)
                    End If
                Case 1004
                    ' Resend Image of VNC Connection
                    myViewer = Me.Controls(0).Controls(0)
                    If myViewer.IsConnected Then
                        ' Asks the VNC server to send the whole screen again rather than only the
                        ' changed areas.
                        myViewer.FullScreenUpdate()
                    End If
            End Select
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Form object Closing
    '
    '               - save the position of this form
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub frmDetached_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' These are the values Load reads back as the next detached window's position.
        My.Settings.DetachedX = Me.Left
        My.Settings.DetachedY = Me.Top
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Form object Shown
    '
    '               - Set focus to this tabcontrol or the rich text information box wont show the files correct.
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub frmDetached_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' An exception here is ignored so the form still shows when the hosted control has no
            ' child.
            Me.Controls(0).Controls(0).Focus()
        Catch ex As Exception
            ' The first time, when the Active tab 4 is empty, this will generate a error. So catch it and ignore it
        End Try
    End Sub

    '-------------------------------------------------------------------------------------------------------------------
    ' Sub:          Form object Got Focus
    '
    '               - Set focus to this tabcontrol or the rich text information box wont show the files correct.
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub frmDetached_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

        Try
            ' Passes focus on to the hosted session control each time the form itself receives it.
            Me.Controls(0).Controls(0).Focus()
        Catch ex As Exception
            ' The first time, when the Active tab 4 is empty, this will generate a error. So catch it and ignore it
        End Try
    End Sub
End Class
