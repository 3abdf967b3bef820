' When the form loads, fetches two tables keyed on PbUserData.SelIGMID, binds them to the viewer's
' local report, loads the embedded report named by pbReportFormNames and shows it in print layout;
' any exception is passed to ShowErrMessage.
Imports Microsoft.Reporting.WinForms

Public Class FrmForm3

    Private Sub FrmForm3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim dsForm31 As New DataSet
        Dim dsForm32 As New DataSet
        Dim dtForm3 As New DataTable
        Dim dt1forM3 As New DataTable
        Dim ReportForm31 As New ReportDataSource
        Dim ReportForm32 As New ReportDataSource

        Try

            dtForm3 = MTMAN.MTFunctions.GetFORM3Details(PbUserData.SelIGMID)
            dtForm3.TableName = "dtIgmMaster"
            dtForm3.AcceptChanges()
            dsForm31.Tables.Add(dtForm3)
            dsForm31.DataSetName = "dtigmMaster"
            dsForm31.AcceptChanges()

            dt1forM3 = MTMAN.MTFunctions.GetCargoDetails(PbUserData.SelIGMID)
            dt1forM3.TableName = "dtcargoDetails"
            dt1forM3.AcceptChanges()
            dsForm32.Tables.Add(dt1forM3)
            dsForm32.DataSetName = "dtCargoDetails"
            dsForm32.AcceptChanges()


            ' The report receives the tables directly, under the names "DataSet1" and "DataSet2",
            ' which must match the dataset names in the report definition; the wrapping DataSets
            ' are not used here.
            ReportForm31 = New ReportDataSource("DataSet1", dtForm3)
            ReportForm32 = New ReportDataSource("DataSet2", dt1forM3)

            With rptForm3.LocalReport
                ' Clearing first ensures only these two sources are bound.
                .DataSources.Clear()
                .DataSources.Add(ReportForm31)
                .DataSources.Add(ReportForm32)

                .ReportEmbeddedResource = pbReportFormNames
                .Refresh()

            End With
            rptForm3.SetDisplayMode(DisplayMode.PrintLayout)
            rptForm3.RefreshReport()
        Catch ex As Exception
            ShowErrMessage(ex.Message(), "Error: DranoRix® 2.21")
        End Try

    End Sub
End Class
