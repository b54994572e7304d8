Public Class Form2
    Inherits System.Windows.Forms.Form

    Private OS As String
    Private Version As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set form display properties
        Me.TopMost = True

        'local variables
        Dim srInput As System.IO.StreamReader
        ' The same path is built again in btnSave_Click; both must name the same file, which has
        ' to exist before this dialog loads.
        Dim settingLocation As String = System.Windows.Forms.Application.StartupPath & "\settings.txt"

        'read settings
        srInput = New System.IO.StreamReader(settingLocation)

        'read line
        OS = srInput.ReadToEnd()

        'close streamreader
        srInput.Close()
        srInput = Nothing

        ' The file holds nothing but the OS name, so its whole contents become the combo box text.
        OsComboBox.Text = OS

    End Sub

    ''' <summary>
    ''' The file is overwritten with the box's bare text and no line break, so Form2_Load reads back
    ''' exactly that name.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'procedure (button click)
        'if os is not null or equal to none then write it
        If OsComboBox.Text <> "" And OsComboBox.Text <> "(none)" Then
            'local variables
            Dim swData As System.IO.StreamWriter
            Dim settingLocation As String = System.Windows.Forms.Application.StartupPath & "\settings.txt"

            'setup the streamwriter
            swData = New System.IO.StreamWriter(settingLocation)

            'write data
            swData.Write(OsComboBox.Text)

            'close the file
            swData.Close()
            swData = Nothing


            'let the user check the driver
            MainFormHolder.instForm1.btnCheck.Enabled = True

            'set the selected Operating system on the main form
            MainFormHolder.instForm1.OS = OsComboBox.Text

            'close this form
            Me.Close()

        Else
            MessageBox.Show("Please select an operating System.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If
    End Sub

End Class
