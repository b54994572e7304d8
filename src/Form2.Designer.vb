<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form2))
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.OsGroup = New System.Windows.Forms.GroupBox
        Me.OsComboBox = New System.Windows.Forms.ComboBox
        Me.OsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(16, 104)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 32)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save Settings"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(136, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'OsGroup
        '
        Me.OsGroup.Controls.Add(Me.OsComboBox)
        Me.OsGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OsGroup.Location = New System.Drawing.Point(16, 16)
        Me.OsGroup.Name = "OsGroup"
        Me.OsGroup.Size = New System.Drawing.Size(224, 72)
        Me.OsGroup.TabIndex = 4
        Me.OsGroup.TabStop = False
        Me.OsGroup.Text = " Operating System "
        '
        'OsComboBox
        '
        Me.OsComboBox.Items.AddRange(New Object() {"Windows XP/2000", "Windows 95/98/ME", "Windows XP x64", "Windows Vista x86", "Windows Vista x64"})
        Me.OsComboBox.Location = New System.Drawing.Point(16, 32)
        Me.OsComboBox.Name = "OsComboBox"
        Me.OsComboBox.Size = New System.Drawing.Size(192, 23)
        Me.OsComboBox.TabIndex = 0
        Me.OsComboBox.Text = "Windows XP/2000"
        '
        'Form2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(256, 152)
        Me.Controls.Add(Me.OsGroup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.OsGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents OsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OsComboBox As System.Windows.Forms.ComboBox

End Class
