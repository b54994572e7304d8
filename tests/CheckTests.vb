''' <summary>
''' Check for updates against the stand-in of Nvidia's drivers page, reached as a proxy the way
''' http_proxy sends a run's requests there. The stand-in driver installed is 93.71; versions are
''' given for the keys winxp_2k_, win9x_, winxp64_, winvista_x86_, winvista_x64_ in that order.
''' </summary>
Public Class CheckTests
    Inherits FormsTest

    Private Function Check(ByVal os As String, ByVal reachable As Boolean, ByVal ParamArray versions() As String) As Form1
        Dim main As Form1 = StartMain(os, True)
        Dim site As New NvidiaSite.DriversPage(0, versions)
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & site.Port)
        If Not reachable Then site.Stop()
        Try
            Answer(AddressOf main.btnCheck.PerformClick)
        Finally
            site.Stop()
        End Try
        Return main
    End Function

    <Fact>
    Public Sub NewVersionIsAnnounced()
        Dim handOff As Exception = Record.Exception(Sub() Check("Windows XP/2000", True, "96.89", "93.71", "93.71", "93.71", "93.71"))
        ' Mono 6.8 can't hand the driver's page to a browser and throws right after the message.
        Assert.True(handOff Is Nothing OrElse TypeOf handOff Is ComponentModel.Win32Exception, handOff?.ToString())
        Assert.Equal("New drivers available!", Assert.Single(Shown))
        Assert.False(MainFormHolder.instForm1.pbrPercent.Visible)
        Assert.True(MainFormHolder.instForm1.btnCheck.Visible)
    End Sub

    ' Under a culture whose decimal mark is a comma, the dotted versions still compare as numbers.
    <Fact>
    Public Sub InstalledNewerIsBeta()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
        Try
            Check("Windows XP/2000", True, "93.61", "96.89", "96.89", "96.89", "96.89")
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal("Your BETA drivers are more recent than the latest WHQL Certified drivers.", Assert.Single(Shown))
    End Sub

    ' The chosen system reads its own key's version, here the same as the installed one.
    <Fact>
    Public Sub SameVersionUnderOwnKeyHasNothingNew()
        Check("Windows Vista x64", True, "96.89", "96.89", "96.89", "96.89", "93.71")
        Assert.Equal("No new drivers available...", Assert.Single(Shown))
    End Sub

    <Fact>
    Public Sub NoSystemChosenAsksForOne()
        Check("(none)", True, "96.89", "96.89", "96.89", "96.89", "96.89")
        Assert.Equal("Please select an operating System.", Shown.Last())
    End Sub

    <Fact>
    Public Sub PageWithoutKeyCannotBeSearched()
        Check("Windows XP/2000", True, "", "96.89", "96.89", "96.89", "96.89")
        Assert.StartsWith("Unable to search new version,", Assert.Single(Shown))
    End Sub

    <Fact>
    Public Sub UnreachableSiteIsReportedAndCheckComesBack()
        Dim main As Form1 = Check("Windows XP/2000", False, "96.89", "96.89", "96.89", "96.89", "96.89")
        Assert.StartsWith("Couldn't check for new version,", Assert.Single(Shown))
        Assert.True(main.btnCheck.Visible)
        Assert.False(main.pbrPercent.Visible)
    End Sub
End Class
