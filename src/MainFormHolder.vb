''' <summary>
''' Keeps one shared Form1 reference, set when that form loads, so other classes can reach it.
''' </summary>
Public Class MainFormHolder

    Private Shared m_instForm1 As Form1
    Public Shared Property instForm1() As Form1
        Get
            Return m_instForm1
        End Get
        Set(ByVal Value As Form1)
            m_instForm1 = Value
        End Set
    End Property
End Class
