Public Class Form3
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Private Methods "

    ''' <summary>
    ''' Opens with the system's default browser; keep this address matching the text shown in
    ''' lblSite.
    ''' </summary>
    Private Sub lblSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSite.LinkClicked
        'open product website
        System.Diagnostics.Process.Start("http://www.driverchecker.example")

    End Sub

#End Region

End Class
