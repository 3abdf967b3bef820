Imports System.Data.SqlClient

Namespace MTMAN
    Partial Module MTFunctions
#Region "Form 3"
        ''' <summary>
        ''' The IGM as one row with the dtIGMMaster columns of ds_form3.
        ''' </summary>
        Function GetFORM3Details(ByVal IgmID As Integer) As DataTable
            Return GetIgmTable("SELECT * FROM IgmMaster WHERE IgmID = @IgmID", IgmID)
        End Function

        ''' <summary>
        ''' The cargo lines of the IGM with the dtCargoDetails columns of ds_form3.
        ''' </summary>
        Function GetCargoDetails(ByVal IgmID As Integer) As DataTable
            Return GetIgmTable("SELECT * FROM CargoDetails WHERE IgmID = @IgmID", IgmID)
        End Function

        Private Function GetIgmTable(ByVal StrSQL As String, ByVal IgmID As Integer) As DataTable
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(StrSQL, PbConnectionString)
                da.SelectCommand.Parameters.AddWithValue("@IgmID", IgmID)
                da.Fill(dt)
            End Using
            Return dt
        End Function
#End Region
    End Module
End Namespace
