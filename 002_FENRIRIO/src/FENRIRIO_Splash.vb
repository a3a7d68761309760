' Fills the splash screen's version label at load time with translated "version" text, then the
' assembly's major, minor and build numbers.
Imports log4net

Public NotInheritable Class FENRIRIO_Splash

    Private Sub FENRIRIO_Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If My.Application.Info.Title = "" Then

        Else

        End If

        Version.Text = translation.trans("version") & " {0}.{1}.{2}"
        ' The placeholders take the version parts, so version 2.3.41 shows as the translated word
        ' followed by "2.3.41".
        Version.Text = String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)

    End Sub

    Private Sub Copyright_Click(sender As Object, e As EventArgs) Handles Copyright.Click

    End Sub

End Class
