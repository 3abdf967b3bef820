Public Class frmSelect
    Inherits Form

    Public Overloads Sub Show(ByVal SortMode As String)
        MyBase.Show()
    End Sub
End Class
