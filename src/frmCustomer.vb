Public Class frmCustomer
    Inherits Form

    Public Overloads Sub Show(ByVal CustType As String, ByVal Mode As String, ByVal Code As String)
        MyBase.Show()
    End Sub
End Class
