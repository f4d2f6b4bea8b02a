Public NotInheritable Class frmSplash

    Private Sub frmSplash_Load( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles Me.Load
        With My.Application.Info

            'assembly.title takes precedence over app.name
            If My.Application.Info.Title <> "" Then
                ApplicationTitle.Text = My.Application.Info.Title
            Else
                'if not set, use the app name (file name without extension)
                ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            End If

            ' Version.Text holds the designer's template "Version {0}.{1:00}", so version 2.5
            ' shows as "Version 2.05". Formatting overwrites the template, so this works only
            ' once.
            Version.Text = System.String.Format(Version.Text, .Version.Major, .Version.Minor)
            Copyright.Text = My.Application.Info.Copyright


        End With
    End Sub
End Class
