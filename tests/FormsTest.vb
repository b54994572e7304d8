<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms as its users meet them: settings.txt and the stand-in driver are put
''' where the program looks, and each message box it shows is answered and its text kept.
''' </summary>
Public MustInherit Class FormsTest
    Implements IDisposable

    Protected ReadOnly SettingsPath As String = Application.StartupPath & "\settings.txt"
    Private ReadOnly DriverPath As String = Environment.GetFolderPath(Environment.SpecialFolder.System) + "\nv4_disp.dll"
    ' The text of each message box shown, in order.
    Protected ReadOnly Shown As New List(Of String)

    ' Writes the system's name to settings.txt, puts the stand-in driver (6.14.10.9371) in place or
    ' takes it away, and shows the main window.
    Protected Function StartMain(ByVal os As String, ByVal withDriver As Boolean) As Form1
        IO.File.WriteAllText(SettingsPath, os)
        If withDriver Then
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "nv4_disp.dll"), DriverPath, True)
        Else
            IO.File.Delete(DriverPath)
        End If
        Dim main As New Form1()
        Answer(AddressOf main.Show)
        Return main
    End Function

    ' Runs the action, closing each message box it opens and keeping its text in Shown.
    Protected Sub Answer(ByVal action As Action)
        Dim timer As New Timer()
        timer.Interval = 50
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                       Shown.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                       box.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub

    Protected Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Close()
        Next
        IO.File.Delete(DriverPath)
        IO.File.Delete(SettingsPath)
    End Sub
End Class
