<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form3))
        Me.pctAbout = New System.Windows.Forms.PictureBox
        Me.lblName = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblInformation = New System.Windows.Forms.Label
        Me.lblSite = New System.Windows.Forms.LinkLabel
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'pctAbout
        '
        Me.pctAbout.Image = CType(resources.GetObject("pctAbout.Image"), System.Drawing.Image)
        Me.pctAbout.Location = New System.Drawing.Point(16, 64)
        Me.pctAbout.Name = "pctAbout"
        Me.pctAbout.Size = New System.Drawing.Size(32, 32)
        Me.pctAbout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctAbout.TabIndex = 0
        Me.pctAbout.TabStop = False
        '
        'lblName
        '
        Me.lblName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(56, 24)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(224, 16)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Nvidia Forceware checker"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersion
        '
        Me.lblVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVersion.Location = New System.Drawing.Point(120, 48)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(88, 16)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version 1.0"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInformation
        '
        Me.lblInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInformation.Location = New System.Drawing.Point(64, 72)
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(208, 24)
        Me.lblInformation.TabIndex = 3
        Me.lblInformation.Text = "Updates, information and other software can be found at"
        Me.lblInformation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSite
        '
        Me.lblSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSite.Location = New System.Drawing.Point(56, 112)
        Me.lblSite.Name = "lblSite"
        Me.lblSite.Size = New System.Drawing.Size(216, 16)
        Me.lblSite.TabIndex = 4
        Me.lblSite.TabStop = True
        Me.lblSite.Text = "http://www.driverchecker.example"
        Me.lblSite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCopyright
        '
        Me.lblCopyright.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCopyright.Location = New System.Drawing.Point(8, 144)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(264, 16)
        Me.lblCopyright.TabIndex = 5
        Me.lblCopyright.Text = "Copyright © 2006, velleZa. All rights reserved."
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Form3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 168)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblSite)
        Me.Controls.Add(Me.lblInformation)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.pctAbout)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form3"
        Me.Opacity = 0.75
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About..."
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents pctAbout As System.Windows.Forms.PictureBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblInformation As System.Windows.Forms.Label
    Friend WithEvents lblSite As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCopyright As System.Windows.Forms.Label

End Class
