''' <summary>
''' Compares the installed display driver version with the newest one listed on the vendor's driver
''' page, and reports the result. On load, the form reads the chosen operating system from
''' settings.txt. It then builds the installed version from the system driver DLL's product version.
''' The check button downloads the page through DownloadChunks, finds the key for that operating
''' system, takes the five characters after it and compares them with the installed version. OS is
''' public and the instance is registered in MainFormHolder, so other forms can reach it.
''' </summary>
Public Class Form1
    Private Const Nvidia As String = "http://www.nvidia.com/content/drivers/drivers.asp"
    ''' <summary>
    ''' Holds the installed version in the form built in Form1_Load, such as "12.34". It is set only
    ''' when the DLL's version could be read, which is also the only path that enables the check
    ''' button.
    ''' </summary>
    Private Version As String
    Public OS As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Shared Sub Main()
        Application.Run(New Form1())
    End Sub
    ''' <summary>
    ''' Reads the response in chunks of 1000 bytes, moves the progress bar on by the bytes read, and
    ''' decodes each chunk as UTF-8 into one string. On any exception it shows a message and falls
    ''' off the end, so the caller gets Nothing.
    ''' </summary>
    Function DownloadChunks(ByVal sURL As String, ByVal pProgress As ProgressBar)
        Try
            btnCheck.Visible = False
            pbrPercent.Visible = True
            Dim sContent As String, bBuffer(999) As Byte

            Dim nBytesRead As Integer
            Dim wReq As System.Net.WebRequest = Net.WebRequest.Create(sURL)

            pProgress.Maximum = 60000 'As Drivers file grows also change this value.
            Dim sIn As System.IO.Stream = wReq.GetResponse().GetResponseStream
            Do
                nBytesRead = sIn.Read(bBuffer, 0, bBuffer.Length)
                ' Caps the bar at Maximum, because setting Value above it throws. A page larger
                ' than 60000 bytes just leaves the bar full.
                If pProgress.Value + nBytesRead <= pProgress.Maximum Then
                    pProgress.Value += nBytesRead
                Else
                    pProgress.Value = pProgress.Maximum
                End If
                sContent += System.Text.Encoding.UTF8.GetString(bBuffer, 0, nBytesRead)
            Loop While nBytesRead
            pProgress.Value = pProgress.Maximum
            sIn.Close()
            pbrPercent.Visible = False
            btnCheck.Visible = True
            Return sContent
        Catch ex As Exception
            MessageBox.Show("Couldn't check for new version," + vbCrLf + _
                            "possibly your Internet connection isn't active.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            pbrPercent.Visible = False
            btnCheck.Visible = True
        End Try
    End Function
    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        Dim NewVersion As String
        Dim x, y As Double, versionOffset As Integer
        Dim sHTML As String = DownloadChunks(Nvidia, pbrPercent)
        ' Nothing means the download failed and its error was already shown.
        If sHTML Is Nothing Then Exit Sub
        txtHTML.Text = sHTML
        Dim wvDriver As String
        Dim pos As Integer

        ' OS must equal one of these strings exactly, and each versionOffset must stay one less
        ' than the length of its key.
        Select Case OS
            Case "Windows XP/2000"
                wvDriver = "winxp_2k_"
                versionOffset = 8
            Case "Windows 95/98/ME"
                wvDriver = "win9x_"
                versionOffset = 5
            Case "Windows XP x64"
                wvDriver = "winxp64_"
                versionOffset = 7
            Case "Windows Vista x86"
                wvDriver = "winvista_x86_"
                versionOffset = 12
            Case "Windows Vista x64"
                wvDriver = "winvista_x64_"
                versionOffset = 12
            Case Else
                MessageBox.Show("Please select an operating System.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
        End Select

        ' The search ignores case. InStr is 1-based, so adding versionOffset gives the 0-based
        ' index just past the key: "win9x_" found at 10 covers 10 to 15, pos becomes 15, and
        ' Substring reads the five characters at 0-based 15 to 19.
        pos = InStr(1, LCase(txtHTML.Text), wvDriver)
        If pos > 0 Then
            pos = pos + versionOffset
            NewVersion = txtHTML.Text.Substring(pos, 5)
        Else
            MessageBox.Show("Unable to search new version," + vbCrLf + _
                            "if this problem keeps occuring, check the Nvidia Forceware checker site.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Both values parse with the invariant culture, so the "." inserted in Form1_Load counts
        ' as the decimal point in any locale.
        x = Double.Parse(NewVersion, Globalization.CultureInfo.InvariantCulture)
        y = Double.Parse(Version, Globalization.CultureInfo.InvariantCulture)
        ' Equal strings mean the driver is up to date; otherwise the numeric values decide which
        ' build is newer.
        If NewVersion = Version Then
            'No Drivers Available
            MessageBox.Show("No new drivers available...", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If y > x Then
                'Your Beta drivers are more recent than the WHQL Certified drivers
                MessageBox.Show("Your BETA drivers are more recent than the latest WHQL Certified drivers.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("New drivers available!", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The new version's page address is built from the same key and the five extracted
                ' characters.
                Process.Start("http://www.nvidia.com/object/" + wvDriver + NewVersion + ".html")
            End If
        End If
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    Private Sub mnuFileOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOptions.Click
        Dim newfrmOptions As Form2
        newfrmOptions = New Form2()
        newfrmOptions.Show()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registers this instance so that code outside the form can reach it.
        MainFormHolder.instForm1 = Me
        Dim reader As System.IO.StreamReader
        Dim path As String = System.Windows.Forms.Application.StartupPath & "\settings.txt"
        reader = New System.IO.StreamReader(path)
        ' The whole file becomes the OS name, so it must match a Select Case string in
        ' btnCheck_Click exactly, with nothing trailing.
        OS = reader.ReadToEnd()
        reader.Close()
        reader = Nothing
        Try
            Dim VersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Environment.GetFolderPath(Environment.SpecialFolder.System) + "\nv4_disp.dll")
            Version = VersionInfo.ProductVersion
            ' Drops the first eight characters and puts a dot after the next two, so a remainder
            ' of "1234" becomes "12.34", the shape the comparison expects.
            Version = Version.Remove(0, 8)
            Version = Version.Insert(2, ".")
            lblVersion.Text = Version
            btnCheck.Enabled = True
        Catch ex As Exception
            MessageBox.Show("Couldn't determine current version," + vbCrLf + _
                "possibly you need to (re)install your drivers." + vbCrLf + _
                "AND make sure you have an Nvidia video card.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' "(none)" marks a setting not yet chosen, so the options form opens at once.
        If OS = "(none)" Then
            MessageBox.Show("Since this is the first time you run Nvidia Forceware checker," + vbCrLf + _
                "you'll be taken to the Options screen.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim newfrmOptions As Form2
            newfrmOptions = New Form2()
            newfrmOptions.Show()
        End If

    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim newfrm3 As Form3
        newfrm3 = New Form3
        newfrm3.Show()
    End Sub

End Class
