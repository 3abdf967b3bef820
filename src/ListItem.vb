''' <summary>
''' List entries for combo and list boxes: the text shown (Value) and the code behind it (ID).
''' </summary>
Public Class ListItem
    Public Value As String
    Public ID As Integer

    Public Sub New()
    End Sub

    Public Sub New(ByVal NewValue As String, ByVal NewID As Integer)
        Value = NewValue
        ID = NewID
    End Sub

    Public Overrides Function ToString() As String
        Return Value
    End Function
End Class

Public Class ListString
    Public Value As String
    Public ID As String

    Public Sub New(ByVal NewValue As String, ByVal NewID As String)
        Value = NewValue
        ID = NewID
    End Sub

    Public Overrides Function ToString() As String
        Return Value
    End Function
End Class

Public Class ListItemColor
    Inherits ListItem

    Public Sub New(ByVal NewValue As String, ByVal NewID As Integer)
        MyBase.New(NewValue, NewID)
    End Sub
End Class
