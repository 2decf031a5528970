Imports Product_Registration

''' <summary>
''' The start, the licence check and the menus of Main that the registration library serves.
''' </summary>
Public Class MainTests

    <Fact>
    Public Sub StartClosesAtLoadWithoutLicenceOrTrial()
        ' The built program runs as a process of its own under mono, with a clReg it makes itself;
        ' that clReg has no trial days and no registration, so the start must end on its own.
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MySecretsVault.exe") & """") With {.UseShellExecute = False}
        Using program = Process.Start(start)
            ' A window left open at load would keep the process alive past the 60-second wait and
            ' fail the test here; the process must also exit with code 0.
            Assert.True(program.WaitForExit(60000), "The program did not close at load.")
            Assert.Equal(0, program.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub MainOpensBehindTheCheck()
        Ui.Run(Sub()
                   ' TrialOnCopy gives 30 trial days, which passes the check, so Main stays open
                   ' on the copied vault.
                   Dim main = Ui.Open(Ui.TrialOnCopy())
                   Assert.True(main.Visible)
                   Assert.Equal("MySecretsVault", main.Text)
                   Assert.Equal("Secrets", main.tvSecrets.Nodes(0).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RegisterRefusesTheKey()
        Ui.Run(Sub()
                   Dim main = Ui.Open(Ui.TrialOnCopy())
                   main.RegisterToolStripMenuItem.PerformClick()
                   ' Seen holds the name prompt, then the key prompt, then the refusal message, in
                   ' the order the three answers closed them.
                   Assert.Contains("no licence server", Ui.Seen(2))
                   Assert.True(main.RegisterToolStripMenuItem.Available)
                   Assert.True(main.Visible)
               End Sub, Ui.Type("Ann Smith"), Ui.Type("ABCD-1234"), Ui.Press(DialogResult.OK))
    End Sub

    <Fact>
    Public Sub CheckForUpdatesReportsTheSameVersionCurrent()
        Ui.Run(Sub()
                   Dim reg = Ui.TrialOnCopy()
                   Dim file = IO.Path.Combine(reg.DataFilePath, "LatestVersion.txt")
                   IO.File.WriteAllText(file, "1.0.0.0")
                   ' This is a full path, so Path.Combine in showUpdateForm returns it as given
                   ' and ignores the program's folder.
                   Global.MySecretsVault.My.Settings.UpdateVersionFile = file
                   Dim main = Ui.Open(reg)
                   main.UpdatesToolStripMenuItem.PerformClick()
                   Assert.Contains("is current", Ui.Seen(0))
                   ' The current-version path returns Cancel, and Main stays open.
                   Assert.True(main.Visible)
               End Sub, Ui.Press(DialogResult.OK))
    End Sub

    <Fact>
    Public Sub HelpAndTipsShowTheirInformation()
        Ui.Run(Sub()
                   Dim main = Ui.Open(Ui.TrialOnCopy())
                   main.OnLineHelpToolStripMenuItem.PerformClick()
                   main.TipOfTheDayToolStripMenuItem.PerformClick()
                   main.TipOfTheDayToolStripMenuItem.PerformClick()
                   Assert.Contains("MySecretsVault version 1.0.0.0", Ui.Seen(0))
                   ' Each tip moves the stub's index on by one, so two tips in a row differ.
                   Assert.NotEqual(Ui.Seen(1), Ui.Seen(2))
               End Sub, Ui.Press(DialogResult.OK), Ui.Press(DialogResult.OK), Ui.Press(DialogResult.OK))
    End Sub

    <Fact>
    Public Sub ViewMenuHidesAndShowsBarsAndExitCloses()
        Ui.Run(Sub()
                   Dim main = Ui.Open(Ui.TrialOnCopy())
                   main.ToolBarToolStripMenuItem.PerformClick()
                   main.StatusBarToolStripMenuItem.PerformClick()
                   Assert.False(main.ToolStrip.Visible)
                   Assert.False(main.StatusStrip.Visible)
                   main.ToolBarToolStripMenuItem.PerformClick()
                   main.StatusBarToolStripMenuItem.PerformClick()
                   Assert.True(main.ToolStrip.Visible)
                   Assert.True(main.StatusStrip.Visible)
                   main.ExitToolStripMenuItem.PerformClick()
                   Assert.False(main.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheTrialDaysLeft()
        Ui.Run(Sub()
                   Dim main = Ui.Open(Ui.TrialOnCopy())
                   main.AboutToolStripMenuItem.PerformClick()
               End Sub, Sub(f)
                            ' 30 is the TrialDaysLeft that TrialOnCopy set, and Main writes it
                            ' into the About box.
                            Assert.Equal("Trial Days Left: 30", DirectCast(f, AboutBox).LabelRegStatus.Text)
                            DirectCast(f, AboutBox).OKButton.PerformClick()
                        End Sub)
    End Sub

End Class
