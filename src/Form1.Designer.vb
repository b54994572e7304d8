Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents pbrPercent As System.Windows.Forms.ProgressBar
    Friend WithEvents txtHTML As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrent As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents pctNvidia As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuFileOptions = New System.Windows.Forms.MenuItem()
        Me.mnuFileSeparator = New System.Windows.Forms.MenuItem()
        Me.mnuFileExit = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.MenuItem()
        Me.btnCheck = New System.Windows.Forms.Button()
        Me.pbrPercent = New System.Windows.Forms.ProgressBar()
        Me.txtHTML = New System.Windows.Forms.TextBox()
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.pctNvidia = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileOptions, Me.mnuFileSeparator, Me.mnuFileExit})
        Me.mnuFile.Text = "File"
        '
        'mnuFileOptions
        '
        Me.mnuFileOptions.Index = 0
        Me.mnuFileOptions.Text = "Options"
        '
        'mnuFileSeparator
        '
        Me.mnuFileSeparator.Index = 1
        Me.mnuFileSeparator.Text = "-"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 2
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 1
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpAbout})
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Index = 0
        Me.mnuHelpAbout.Text = "About..."
        '
        'btnCheck
        '
        Me.btnCheck.Enabled = False
        Me.btnCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheck.Location = New System.Drawing.Point(56, 256)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(184, 32)
        Me.btnCheck.TabIndex = 1
        Me.btnCheck.Text = "Check for updates..."
        '
        'pbrPercent
        '
        Me.pbrPercent.Location = New System.Drawing.Point(56, 264)
        Me.pbrPercent.Name = "pbrPercent"
        Me.pbrPercent.Size = New System.Drawing.Size(184, 16)
        Me.pbrPercent.TabIndex = 3
        Me.pbrPercent.Visible = False
        '
        'txtHTML
        '
        Me.txtHTML.Location = New System.Drawing.Point(72, 40)
        Me.txtHTML.Multiline = True
        Me.txtHTML.Name = "txtHTML"
        Me.txtHTML.Size = New System.Drawing.Size(168, 24)
        Me.txtHTML.TabIndex = 4
        Me.txtHTML.Text = ""
        Me.txtHTML.Visible = False
        '
        'lblCurrent
        '
        Me.lblCurrent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrent.Location = New System.Drawing.Point(64, 232)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(104, 16)
        Me.lblCurrent.TabIndex = 5
        Me.lblCurrent.Text = "Current Version: "
        Me.lblCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVersion
        '
        Me.lblVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(176, 232)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(48, 16)
        Me.lblVersion.TabIndex = 6
        '
        'pctNvidia
        '
        Me.pctNvidia.Image = CType(resources.GetObject("pctNvidia.Image"), System.Drawing.Image)
        Me.pctNvidia.Location = New System.Drawing.Point(24, 8)
        Me.pctNvidia.Name = "pctNvidia"
        Me.pctNvidia.Size = New System.Drawing.Size(242, 210)
        Me.pctNvidia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctNvidia.TabIndex = 7
        Me.pctNvidia.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 299)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCurrent)
        Me.Controls.Add(Me.txtHTML)
        Me.Controls.Add(Me.pbrPercent)
        Me.Controls.Add(Me.btnCheck)
        Me.Controls.Add(Me.pctNvidia)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nvidia Forceware checker"
        Me.ResumeLayout(False)

    End Sub

End Class
