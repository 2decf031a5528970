Public NotInheritable Class SplashScreen

  Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Version.Text is a format template, so version 2.5 shows as "Version 2.05".
    Me.Version.Text = System.String.Format(Me.Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
    Me.Copyright.Text = My.Application.Info.Copyright
  End Sub

End Class
