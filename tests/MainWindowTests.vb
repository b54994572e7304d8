Public Class MainWindowTests
    Inherits FormsTest

    <Fact>
    Public Sub StartShowsInstalledVersionAndEnablesCheck()
        Dim main As Form1 = StartMain("Windows XP/2000", True)
        Assert.Empty(Shown)
        Assert.Equal("93.71", main.lblVersion.Text)
        Assert.True(main.btnCheck.Enabled)
    End Sub

    <Fact>
    Public Sub StartWithoutDriverShowsErrorAndKeepsCheckDisabled()
        ' With no driver the version can't be read, so one error is shown and Check stays off.
        Dim main As Form1 = StartMain("Windows XP/2000", False)
        Assert.StartsWith("Couldn't determine current version,", Assert.Single(Shown))
        Assert.False(main.btnCheck.Enabled)
    End Sub

    <Fact>
    Public Sub FirstRunShowsMessageThenOptions()
        StartMain("(none)", True)
        Assert.StartsWith("Since this is the first time you run", Assert.Single(Shown))
        Assert.Equal("(none)", OpenForm(Of Form2)().OsComboBox.Text)
    End Sub

    <Fact>
    Public Sub AboutOpensWithItsResources()
        StartMain("Windows XP/2000", True).mnuHelpAbout.PerformClick()
        Dim about As Form3 = OpenForm(Of Form3)()
        Assert.Equal(New Drawing.Size(32, 32), about.pctAbout.Image.Size)
        Assert.NotNull(about.Icon)
    End Sub

    <Fact>
    Public Sub ExitClosesMainWindow()
        Dim main As Form1 = StartMain("Windows XP/2000", True)
        main.mnuFileExit.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub
End Class
