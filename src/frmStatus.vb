''' <summary>
''' Shows a modeless status message and lets the user request cancellation through the shared
''' PbConAbort flag: loading clears it, Cancel sets it, and Show pumps pending events so the text
''' paints at once.
''' </summary>
Public Class frmStatus

    Public Overloads Sub Show(ByVal Message As String)
        Try
            Me.lblStatus.Text = Message
            MyBase.Show()
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub frmStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PbConAbort = False
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        PbConAbort = True
    End Sub
End Class
