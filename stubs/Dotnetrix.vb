' Stand-in for the Dotnetrix controls library: its TrackBar is the WinForms TrackBar under that name.
Namespace Dotnetrix.Controls

    Public Class TrackBar
        Inherits System.Windows.Forms.TrackBar
    End Class

End Namespace
