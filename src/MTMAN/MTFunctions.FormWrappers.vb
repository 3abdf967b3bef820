Imports DranoRix.CodeFunctions

Namespace MTMAN
    Partial Module MTFunctions
#Region "Print"
        ''' <summary>
        ''' Fetches the report data set for the chosen report type, user and date through
        ''' GetPrintDS, then either writes it to XML (isPrint True, the default) or hands it to
        ''' ShowViewform. Failure is signalled by the DataSetName of the returned set rather than by
        ''' an exception, so the name is checked before any output. Any exception anywhere,
        ''' including one from reading the name of a Nothing result, ends in the single "Printing
        ''' Not Available" message.
        ''' </summary>
        Function MyPrint(ByVal LoggedUserID As Integer, ByVal SelReport As Short, ByVal SelDate As Date, Optional ByVal isPrint As Boolean = True) As Boolean
            Try

                Dim Ds As DataSet

                ' Each report type selects a short code for GetPrintDS, and several types share
                ' one code. For example PrintFinalBiWeeklyReport, PrintFinalBiWeeklyPhyReport,
                ' PrintFinalWeeklyPhyReportEL and PrintFinalMonthlyPhyReport all request
                ' "FMONTHLY"; only SelReport, which is passed on to ShowViewform, tells them
                ' apart.
                Select Case SelReport
                    Case UserMessagePrintTypes.DailyCastingReport
                        Ds = GetPrintDS("DAILY", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.Printphysicianwiselist
                        Ds = GetPrintDS("PDAILY", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.WeeklyCastingReport
                        Ds = GetPrintDS("WEEKLY", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.PrintFinalWeeklyReport
                        Ds = GetPrintDS("FWEEKLY", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.PrintFinalBiWeeklyReport
                        Ds = GetPrintDS("FMONTHLY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintFinalBiWeeklyPhyReport
                        Ds = GetPrintDS("FMONTHLY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintFinalWeeklyPhyReport
                        Ds = GetPrintDS("FWEEKLY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintFinalWeeklyPhyReportEL
                        Ds = GetPrintDS("FMONTHLY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintFinalWeeklyPhyReportEX
                        Ds = GetPrintDS("FWEEKLY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintFinalMonthlyPhyReport
                        Ds = GetPrintDS("FMONTHLY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintFinalDailyPhyReport
                        Ds = GetPrintDS("FDAILY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintFinalWeeklyReportLines
                        Ds = GetPrintDS("FWEEKLY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintAccuracyMonthlyReport
                        Ds = GetPrintDS("AMONTHLY", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.PrintMonthlyDaily
                        Ds = GetPrintDS("MDAILY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintMonthlyDetDaily
                        Ds = GetPrintDS("MDDAILY", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.PrintMonthlyWeekly
                        Ds = GetPrintDS("MWEEKLY", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.PrintMonthlyMonthly
                        Ds = GetPrintDS("MMONTHLY", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.Printcurrentlist
                        Ds = GetPrintDS("CURRENT", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.PrintBillingDaily
                        Ds = GetPrintDS("BDAILY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintBilling1
                        Ds = GetPrintDS("BMON1", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintBilling2
                        Ds = GetPrintDS("BMON2", SelDate, LoggedUserID)

                    Case UserMessagePrintTypes.PrintNSDDaily
                        Ds = GetPrintDS("NSDDAILY", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintNSD1
                        Ds = GetPrintDS("NSDMON1", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintNSD2
                        Ds = GetPrintDS("NSDMON2", SelDate, LoggedUserID)
                    Case UserMessagePrintTypes.PrintUserLogin
                        Ds = GetPrintDS("USRLOGIN", SelDate, LoggedUserID)

                    ' A value with no case of its own is treated as the daily casting report.
                    Case Else
                        Ds = GetPrintDS("DAILY", SelDate, LoggedUserID)
                End Select

                ' These two names are treated as "no data" and "error" respectively. Either one
                ' stops here with a message, so nothing is written or shown.
                If Ds.DataSetName = "NODOCUMENT" Then
                    MsgBox("No Data for Printing!", MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
                ElseIf Ds.DataSetName = "UNSPECIFIEDERROR" Then
                    MsgBox("Error! Unable to Get the Details! No Data for Printing!", MsgBoxStyle.Exclamation, "Error: DranoRix® 2.21")
                Else

                    ' Every successful result is renamed LINECOUNTDATA whatever code produced it.
                    ' AcceptChanges then marks all rows unchanged before the set goes to XML or to
                    ' the viewer.
                    Ds.DataSetName = "LINECOUNTDATA"
                    Ds.AcceptChanges()

                    If isPrint Then
                        ' The XML always goes to the same fixed file under C:\Temp, so every print
                        ' request writes to the same path.
                        WriteDSToXML(Ds, "C:\Temp\Temp001.xml")
                    Else
                        ShowViewform(SelReport, Ds)
                    End If
                End If
            Catch

                ' Catches a throw inside GetPrintDS, WriteDSToXML or ShowViewform, as well as a
                ' Nothing result whose DataSetName cannot be read.
                MsgBox("Printing Not Available", MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
            End Try

        End Function

#End Region
#Region "Show Frms"
        ''' <summary>
        ''' Opens a new, separate customer form on each call and keeps it out of the taskbar. The
        ''' customer type, mode and optional code go to the form's own Show overload. Errors are
        ''' routed to ShowErrMessage with a caption naming the form.
        ''' </summary>
        Function ShowCustform(ByVal SelCustType As String, ByVal Mode As String, Optional ByVal Code As String = "") As Boolean
            Try

                Dim CustFrm As New frmCustomer
                CustFrm.ShowInTaskbar = False
                CustFrm.Show(SelCustType, Mode, Code)
            Catch ex As Exception
                ShowErrMessage(ex.Message, "Show Customer Form")
            End Try
        End Function

        ''' <summary>
        ''' Empties the shared pbSelectedValue before the selection form opens, so no value from an
        ''' earlier selection remains in it while this form is in use.
        ''' </summary>
        Function ShowSelectForm(ByVal SortMode As String)
            Try
                pbSelectedValue = ""
                Dim SelectFrm As New frmSelect
                SelectFrm.ShowInTaskbar = False
                SelectFrm.Show(SortMode)
            Catch ex As Exception
                ShowErrMessage(ex.Message, "Show Select Form")
            End Try
        End Function

        ''' <summary>
        ''' Same pattern as ShowCustform: a fresh form per call, hidden from the taskbar, opened
        ''' through a Show overload that takes Nothing and the mode string.
        ''' </summary>
        Function ShowShipform(ByVal mode As String) As Boolean
            Try

                Dim ShipFrm As New frmVessel
                ShipFrm.ShowInTaskbar = False
                ShipFrm.Show(Nothing, mode)
            Catch ex As Exception
                ShowErrMessage(ex.Message, "Show Ship Form")
            End Try
        End Function
        ''' <summary>
        ''' Opens the IGM master form in the given mode, following the shared pattern of
        ''' ShowShipform.
        ''' </summary>
        Function ShowIgmMasterform(ByVal mode As String) As Boolean
            Try

                Dim frmH2H As New frmigmMaster
                frmH2H.ShowInTaskbar = False
                frmH2H.Show(Nothing, mode)
            Catch ex As Exception
                ShowErrMessage(ex.Message, "Show IGM Master Form")
            End Try
        End Function
        ''' <summary>
        ''' Opens the voyage master (JSON) form in the given mode; the error caption names it that
        ''' way.
        ''' </summary>
        Function ShowjsonMasterform(ByVal mode As String) As Boolean
            Try

                Dim frmjson As New frmjsonMaster
                frmjson.ShowInTaskbar = False
                frmjson.Show(Nothing, mode)
            Catch ex As Exception
                ShowErrMessage(ex.Message, "Show Voyage Master (JSON) Form")
            End Try
        End Function
        ''' <summary>
        ''' Opens the cargo details form in the given mode. The local name frmjson here holds a
        ''' frmcargoDetails instance.
        ''' </summary>
        Function ShowcargoDetailsform(ByVal mode As String) As Boolean
            Try

                Dim frmjson As New frmcargoDetails
                frmjson.ShowInTaskbar = False
                frmjson.Show(Nothing, mode)
            Catch ex As Exception
                ShowErrMessage(ex.Message, "Show Cargo Details Form")
            End Try
        End Function
#End Region
        Function ShowViewform(ByVal SelPrintReport As Short, ByVal ds As DataSet) As Boolean

        End Function

        ''' <summary>
        ''' Switches on revision tracking on a late-bound document object, and hides revisions when
        ''' printing, when the caller passes "OPEN" and tracking is currently off. Returns True when
        ''' the properties were read and set without error. Returns False when any access on the
        ''' object throws, such as on Nothing or on an object without these properties.
        ''' </summary>
        Function ChkTrackChangesOn(ByVal WdDocument As Object, ByVal InStr As String) As Boolean
            Try
                ' VB's And evaluates both sides, so TrackRevisions is read even when InStr is not
                ' "OPEN". A document lacking that property therefore returns False in every mode.
                If InStr = "OPEN" And WdDocument.TrackRevisions = False Then
                    With WdDocument
                        .PrintRevisions = False
                        .TrackRevisions = True
                    End With

                End If
                Return True

            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Builds three lines from the shared PbUserData, labelled Client, Name and Code, each
        ''' ended with vbCrLf.
        ''' </summary>
        Function FillClientDetails() As String
            Try
                FillClientDetails = "Client: " & PbUserData.hsName & vbCrLf
                FillClientDetails = FillClientDetails & "Name: " & PbUserData.FullName & vbCrLf
                FillClientDetails = FillClientDetails & "Code: " & (PbUserData.phyCode) & vbCrLf
            Catch ex As Exception
                ' On any failure all partial text is discarded and only the single "Error" line is
                ' returned.
                FillClientDetails = "Error" & vbCrLf
            End Try
        End Function

        ''' <summary>
        ''' Switches the shared connection string between two databases on the same server and
        ''' records in PbisDNSServer which one is active. Mode True selects the one flagged as the
        ''' DNS server, False the other. The new string embeds the logged-in user's own name and
        ''' password.
        ''' </summary>
        Function UseDNSServer(ByVal Mode As Boolean) As Boolean
            ' Only the two user IDs checked here may switch, and only when not running remotely;
            ' for anyone else the call does nothing.
            If (PbUserData.UserId = 72 Or PbUserData.UserId = 161) And Not PbIsRemote Then
                ' Switching is allowed only while DocumentFileID is zero. ChkFileDetails and
                ' ChkFileDetailsOpen set it from the loaded file, so once a file is loaded the
                ' switch is refused with a message.
                If PbFileData.DocumentFileID = 0 Then
                    If Mode Then
                        PbConnectionString = "SERVER=192.168.16.69;DataBase=MTMAIN32;persist security info=true;User ID=" & PbUserData.UserName & ";Password=" & PbUserData.Password & ";packet size=4096;Connect Timeout=30"
                        PbisDNSServer = True
                    Else
                        PbConnectionString = "SERVER=192.168.16.69;DataBase=MTMAIN34;persist security info=true;User ID=" & PbUserData.UserName & ";Password=" & PbUserData.Password & ";packet size=4096;Connect Timeout=30"
                        PbisDNSServer = False
                    End If
                Else
                    MsgBox("You can not change server while transcribing!!!", MsgBoxStyle.Critical, "Look! What you are Doing!")

                End If
            End If

        End Function

        ''' <summary>
        ''' Builds the window caption from the product name, the word Online when PbIsRemote is set,
        ''' and a fixed build string. Remote callers get " Online " between name and build string;
        ''' local callers get a single space.
        ''' </summary>
        Function GetTitle() As String

            Dim TmpStr As String = "DranoRix®"

            Try
                If PbIsRemote Then
                    TmpStr = TmpStr & " Online "
                Else
                    TmpStr = TmpStr & " "

                End If

                TmpStr = TmpStr & "2.21.2207.29p"
                Return TmpStr
            Catch
                ' If anything fails, the caption built so far is returned instead of an error, so
                ' callers still get a usable title.
                Return TmpStr
            End Try
        End Function
    End Module
End Namespace
