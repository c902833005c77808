''' <summary>
''' Start-up window: frmMain's Load shows it modally, so it closes itself after
''' TimerChiusura.Interval (1.5 s) or at a click.
''' </summary>
Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Info.Title is empty when the assembly has no title attribute; the assembly name is
        ' shown then.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = My.Application.Info.AssemblyName
        End If
        Version.Text = String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)
        Copyright.Text = My.Application.Info.Copyright
        TimerChiusura.Start()
    End Sub

    Private Sub TimerChiusura_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerChiusura.Tick
        TimerChiusura.Stop()
        Me.Close()
    End Sub

    Private Sub SplashScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, ApplicationTitle.Click, Version.Click, Copyright.Click
        TimerChiusura.Stop()
        Me.Close()
    End Sub

End Class
