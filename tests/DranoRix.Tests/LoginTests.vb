''' <summary>
''' The start and the sign-in window (J1, J2).
''' </summary>
Public Class LoginTests

    <Fact>
    Public Sub StartShowsTheSignInWindow()
        Ui.Run(Sub()
                   Dim app As New Global.DranoRix.My.MyApplication
                   Dim inner = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                   app.GetType.GetMethod("OnCreateMainForm", inner).Invoke(app, Nothing)
                   Dim login = Assert.IsType(Of frmLogin)(app.GetType.GetProperty("MainForm", inner).GetValue(app))
                   login.Show()
                   Ui.Pump()
                   Assert.True(login.Visible)
                   Assert.True(login.txtLoginName.Visible And login.txtPassword.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmptyFieldIsRefusedBeforeAnyCall()
        Ui.Run(Sub()
                   Dim login As New frmLogin
                   login.Show()
                   login.txtLoginName.Text = "agent1"
                   login.txtPassword.Text = "   "
                   login.cmdLogin.PerformClick()
                   Assert.Equal("Empty User Name and/or Password.", login.lblFailure.Text)
               End Sub)
    End Sub
End Class
