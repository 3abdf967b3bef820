' Stand-in for the DranoRix sign-in web service: the GetLogin / GetLoginchk work behind it. Checks
' the user in mtuser, records the login through sp_addlogdetails (or, on a logout request, closes
' the user's open sessions for the station) and answers a DataSet LOGINSUCCESS or LOGINFAILED.
Imports System.Data
Imports Npgsql
Imports NpgsqlTypes

Module Login

    Public ConnectionString As String = "Host=127.0.0.1;Port=55432;Username=postgres;Database=mtmain34"

    ' Mode the program sends with a Request Logout (frmLogin.AutoLogout).
    Const ModeLogout As Integer = 103

    Function GetLogin(userName As String, password As String, stationName As String, logStatus As Integer,
                      mode As Integer, curVersion As String, clientsOnly As Boolean) As DataSet
        Using cn As New NpgsqlConnection(ConnectionString)
            cn.Open()
            Dim t As New DataTable("Table")
            Using cmd As New NpgsqlCommand("SELECT mtusername, mtcategory, ''::varchar AS ""SESSIONID"", mtuser_id AS ""mtUser_id"", fullname, 0 AS ""LoginID"", ismanager AS ""isManager"", " &
                                           "ischartering AS ""isChartering"", isclient AS ""isClient"", default_id AS ""Default_ID"" " &
                                           "FROM mtuser WHERE active AND lower(mtusername) = lower(@u) AND mtpassword = @p", cn)
                cmd.Parameters.AddWithValue("u", If(userName, ""))
                cmd.Parameters.AddWithValue("p", If(password, ""))
                t.Load(cmd.ExecuteReader())
            End Using
            If t.Rows.Count = 0 OrElse (clientsOnly AndAlso Not t.Rows(0)("isClient").Equals(True)) Then
                Return New DataSet("LOGINFAILED")
            End If
            Dim row As DataRow = t.Rows(0)
            For Each c As DataColumn In t.Columns
                c.ReadOnly = False
            Next

            If mode = ModeLogout Then
                Using cmd As New NpgsqlCommand("UPDATE mtloginlog SET logouttime = now() WHERE mtuser_id = @id AND computername = @st AND logouttime IS NULL", cn)
                    cmd.Parameters.AddWithValue("id", row("mtUser_id"))
                    cmd.Parameters.AddWithValue("st", If(stationName, ""))
                    cmd.ExecuteNonQuery()
                End Using
            Else
                Using cmd As New NpgsqlCommand("SELECT loginid FROM sp_addlogdetails(userid => @a, computername => @b, logversion => @c, logas => @d, logmode => @e)", cn)
                    ' Untyped, as the SQL Server stand-in sends them: PostgreSQL resolves them to the argument types.
                    For Each p In {("a", CStr(row("mtUser_id"))), ("b", stationName), ("c", curVersion), ("d", CStr(row("mtcategory"))), ("e", CStr(logStatus))}
                        cmd.Parameters.Add(New NpgsqlParameter(p.Item1, NpgsqlDbType.Unknown) With {.Value = If(p.Item2, CObj(DBNull.Value))})
                    Next
                    row("LoginID") = cmd.ExecuteScalar()
                End Using
                row("SESSIONID") = Guid.NewGuid().ToString()
                Using cmd As New NpgsqlCommand("UPDATE mtloginlog SET sessionid = @s WHERE loginid = @l", cn)
                    cmd.Parameters.AddWithValue("s", row("SESSIONID"))
                    cmd.Parameters.AddWithValue("l", row("LoginID"))
                    cmd.ExecuteNonQuery()
                End Using
            End If

            Dim ds As New DataSet("LOGINSUCCESS")
            ds.Tables.Add(t)
            Return ds
        End Using
    End Function

End Module
