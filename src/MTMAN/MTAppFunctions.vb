Imports System.Configuration

Namespace MTMAN
    ''' <summary>
    ''' Sign-in and sign-out of the user through the central server.
    ''' </summary>
    Public Module MTAppFunctions

        ''' <summary>
        ''' Asks the sign-in service (main or alternate, as AutoLogout does) for the user. On
        ''' LOGINSUCCESS the user's data and roles are set and the database connection is built from
        ''' the settings with the user's own name and password. Any other answer returns False.
        ''' </summary>
        Function GetLogInfoFromWeb(ByVal UserName As String, ByVal Password As String, ByVal lm As Short) As Boolean
            Dim ResultData As DataSet
            Dim empireServer As Object
            If PbAlternateServer = False Then
                empireServer = New VelmeFen.PrivaNoServiceSoapClient
            Else
                empireServer = New VelmeFen2.PrivaNoServiceSoapClient
            End If

            PbUserData.Stationname = System.Environment.MachineName.Trim
            Try
                ResultData = empireServer.GetLogin(UserName, Password, PbUserData.Stationname, lm, 100, 0, 220729)
                empireServer.close()
            Catch
                empireServer.Abort()
                Throw
            End Try

            If ResultData.DataSetName <> "LOGINSUCCESS" OrElse Not UpdateLoginData(ResultData) Then Return False

            With ResultData.Tables(0).Rows(0)
                PbUserData.LoginID = chkNull0(.Item("LoginID"))
                PbUserData.DefaultAgentPortID = chkNull0(.Item("Default_ID"))
                PbUserData.isManager = CBool(.Item("isManager"))
                PbIsChartering = CBool(.Item("isChartering"))
                PbisClient = CBool(.Item("isClient"))
            End With
            PbUserData.Password = Password

            PbConnectionString = "SERVER=" & ConfigurationManager.AppSettings("DBServer") & ";DataBase=" & ConfigurationManager.AppSettings("DBName") &
                ";persist security info=true;User ID=" & PbUserData.UserName & ";Password=" & PbUserData.Password & ";packet size=4096;Connect Timeout=30"
            Return True
        End Function

        ''' <summary>
        ''' Records the logout of the current login on the server. Returns whether it was saved; once
        ''' it is, the roles of the user who left are cleared, so the next sign-in window starts as a
        ''' fresh start does.
        ''' </summary>
        Function frmCloseLogin(ByVal LogMode As Int16) As Boolean
            If Not ChkLogout(PbUserData.LoginID, PbUserData.SessionID, LogMode) Then Return False
            PbisClient = False
            PbIsChartering = False
            Return True
        End Function
    End Module
End Namespace
