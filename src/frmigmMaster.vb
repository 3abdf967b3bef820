Public Class frmigmMaster
    Inherits Form

    Public Overloads Sub Show(ByVal owner As IWin32Window, ByVal Mode As String)
        MyBase.Show()
    End Sub
End Class
