''' <summary>
''' Each test opens the options form from the main window's menu and edits its system box, then,
''' after Save or Cancel, checks settings.txt, the main window's state and whether the form was
''' disposed.
''' </summary>
Public Class OptionsTests
    Inherits FormsTest

    Private Function OpenOptions(ByVal main As Form1) As Form2
        main.mnuFileOptions.PerformClick()
        Return OpenForm(Of Form2)()
    End Function

    ' What the box shows is saved, also a name typed into it that its list doesn't hold.
    <Fact>
    Public Sub SaveWritesChosenSystemAndEnablesCheck()
        ' Starting without the driver keeps Check disabled, so the later assertion shows that Save
        ' enables it.
        Dim main As Form1 = StartMain("Windows XP/2000", False)
        Dim options As Form2 = OpenOptions(main)
        Assert.Equal("Windows XP/2000", options.OsComboBox.Text)
        options.OsComboBox.Text = "Windows 7"
        options.btnSave.PerformClick()
        Assert.Equal("Windows 7", IO.File.ReadAllText(SettingsPath))
        Assert.Equal("Windows 7", main.OS)
        Assert.True(main.btnCheck.Enabled)
        Assert.True(options.IsDisposed)
    End Sub

    <Fact>
    Public Sub SaveWithoutSystemAsksForOneAndWritesNothing()
        Dim options As Form2 = OpenOptions(StartMain("Windows XP/2000", True))
        ' Both "(none)" and an empty box are refused; each click runs under Answer so its message
        ' box is closed and recorded, and the form stays open for the next pass.
        For Each text As String In {"(none)", ""}
            options.OsComboBox.Text = text
            Answer(AddressOf options.btnSave.PerformClick)
        Next
        Assert.Equal({"Please select an operating System.", "Please select an operating System."}, Shown)
        Assert.Equal("Windows XP/2000", IO.File.ReadAllText(SettingsPath))
        Assert.False(options.IsDisposed)
    End Sub

    <Fact>
    Public Sub CancelClosesAndWritesNothing()
        Dim options As Form2 = OpenOptions(StartMain("Windows XP/2000", True))
        options.OsComboBox.SelectedItem = "Windows 95/98/ME"
        options.btnCancel.PerformClick()
        Assert.True(options.IsDisposed)
        Assert.Equal("Windows XP/2000", IO.File.ReadAllText(SettingsPath))
    End Sub
End Class
