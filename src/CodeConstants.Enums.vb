Partial Module CodeConstants

    ''' <summary>
    ''' No member has an explicit value, so values follow declaration order from 0, for example
    ''' MTInCompletion is 0 and Uploaded is 16. Inserting a member shifts every later value.
    ''' </summary>
    Enum UserStatus
        MTInCompletion
        MTCompleted
        QA1Incompletion
        QA1Completed
        QA1EndJobCompleted
        QA2Incompletion
        QA2Completed
        QA2EndJobCompleted
        QA3Incompletion
        ''' <summary>
        ''' The QA3 stage has no plain Completed member, unlike QA1 and QA2.
        ''' </summary>
        QA3EndJobCompleted
        ChkIncompletion
        ChkCompleted
        AUM1Completed
        AU1Completed
        AU2Completed
        AU3Completed
        Uploaded
    End Enum

    ''' <summary>
    ''' Values also count from 0 here, so CurrentStatus is 8.
    ''' </summary>
    Enum LogDocMode
        DOCRMT
        VOCRMT
        WEB
        TEMPPHY
        DOCHOSPITAL
        VOCHOSPITAL
        DOCOTHERS
        VOCOTHERS
        CurrentStatus
    End Enum

    ''' <summary>
    ''' The numbering also runs from 0: DailyCastingReport is 0 and PrintUserLogin is 24.
    ''' </summary>
    Enum UserMessagePrintTypes
        DailyCastingReport
        WeeklyCastingReport
        Printphysicianwiselist
        Printcurrentlist
        PrintFinalWeeklyReport
        PrintFinalWeeklyReportLines
        PrintFinalBiWeeklyReport
        PrintFinalBiWeeklyPhyReport
        PrintFinalWeeklyPhyReport
        PrintFinalWeeklyPhyReportEL
        PrintFinalWeeklyPhyReportEX
        PrintFinalMonthlyPhyReport
        PrintFinalDailyPhyReport
        PrintAccuracyMonthlyReport
        PrintMonthlyDaily
        PrintMonthlyDetDaily
        PrintMonthlyWeekly
        PrintMonthlyMonthly
        PrintBillingDaily
        PrintBilling1
        PrintBilling2
        PrintNSDDaily
        PrintNSD1
        PrintNSD2
        PrintUserLogin
    End Enum

End Module
