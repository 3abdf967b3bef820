Imports DranoRix.MTMANJSON
Imports System.IO
Imports System.Runtime.InteropServices
''' <summary>
''' Plain holder for one dictation record's author, patient, visit, site and document values; no
''' code shown here reads it, and each property only stores and returns its own backing field.
''' </summary>
Public Class clsHL7Info
    ''' <summary>
    ''' Each backing field is declared Object while its property is String, so the getter converts
    ''' the stored value back to String on read; a field never assigned reads back as Nothing.
    ''' </summary>
    Private cStrDICTATION_ID As Object
    Public Property DICTATION_ID() As String
        Get
            Return cStrDICTATION_ID
        End Get
        Set(ByVal value As String)
            cStrDICTATION_ID = value
        End Set
    End Property
    Private cStrSOURCE_FILENAME As Object
    Public Property SOURCE_FILENAME() As String
        Get
            Return cStrSOURCE_FILENAME
        End Get
        Set(ByVal value As String)
            cStrSOURCE_FILENAME = value
        End Set
    End Property
    Private cStrAUTHOR_ID As Object
    Public Property AUTHOR_ID() As String
        Get
            Return cStrAUTHOR_ID
        End Get
        Set(ByVal value As String)
            cStrAUTHOR_ID = value
        End Set
    End Property
    Private cStrAUTHOR_CODE As Object
    Public Property AUTHOR_CODE() As String
        Get
            Return cStrAUTHOR_CODE
        End Get
        Set(ByVal value As String)
            cStrAUTHOR_CODE = value
        End Set
    End Property
    Private cStrAUTHOR_NAME As Object
    Public Property AUTHOR_NAME() As String
        Get
            Return cStrAUTHOR_NAME
        End Get
        Set(ByVal value As String)
            cStrAUTHOR_NAME = value
        End Set
    End Property
    Private cStrAUTHOR_LAST As Object
    Public Property AUTHOR_LAST() As String
        Get
            Return cStrAUTHOR_LAST
        End Get
        Set(ByVal value As String)
            cStrAUTHOR_LAST = value
        End Set
    End Property
    Private cStrAUTHOR_FIRST As Object
    Public Property AUTHOR_FIRST() As String
        Get
            Return cStrAUTHOR_FIRST
        End Get
        Set(ByVal value As String)
            cStrAUTHOR_FIRST = value
        End Set
    End Property
    Private cStrAUTHOR_MIDDLE As Object
    Public Property AUTHOR_MIDDLE() As String
        Get
            Return cStrAUTHOR_MIDDLE
        End Get
        Set(ByVal value As String)
            cStrAUTHOR_MIDDLE = value
        End Set
    End Property
    Private cStrOUTBOUND_ID As Object
    Public Property OUTBOUND_ID() As String
        Get
            Return cStrOUTBOUND_ID
        End Get
        Set(ByVal value As String)
            cStrOUTBOUND_ID = value
        End Set
    End Property
    Private cStrDICTATION_DATETIME As Object
    Public Property DICTATION_DATETIME() As String
        Get
            Return cStrDICTATION_DATETIME
        End Get
        Set(ByVal value As String)
            cStrDICTATION_DATETIME = value
        End Set
    End Property
    Private cStrDICTATION_SIZE As Object
    Public Property DICTATION_SIZE() As String
        Get
            Return cStrDICTATION_SIZE
        End Get
        Set(ByVal value As String)
            cStrDICTATION_SIZE = value
        End Set
    End Property
    ''' <summary>
    ''' DOCUMENT_NAME's field is declared here beside DOCUMENT_CODE's, and its property follows
    ''' DOCUMENT_CODE's below.
    ''' </summary>
    Private cStrDOCUMENT_NAME As Object
    Private cStrDOCUMENT_CODE As Object
    Public Property DOCUMENT_CODE() As String
        Get
            Return cStrDOCUMENT_CODE
        End Get
        Set(ByVal value As String)
            cStrDOCUMENT_CODE = value
        End Set
    End Property
    Public Property DOCUMENT_NAME() As String
        Get
            Return cStrDOCUMENT_NAME
        End Get
        Set(ByVal value As String)
            cStrDOCUMENT_NAME = value
        End Set
    End Property
    Private cStrPRIORITY As Object
    Public Property PRIORITY() As String
        Get
            Return cStrPRIORITY
        End Get
        Set(ByVal value As String)
            cStrPRIORITY = value
        End Set
    End Property
    Private cStrDESTINATION As Object
    Public Property DESTINATION() As String
        Get
            Return cStrDESTINATION
        End Get
        Set(ByVal value As String)
            cStrDESTINATION = value
        End Set
    End Property
    Private cStrDICTATION_MARKER As Object
    Public Property DICTATION_MARKER() As String
        Get
            Return cStrDICTATION_MARKER
        End Get
        Set(ByVal value As String)
            cStrDICTATION_MARKER = value
        End Set
    End Property
    Private cStrINTERNAL_ID As Object
    Public Property INTERNAL_ID() As String
        Get
            Return cStrINTERNAL_ID
        End Get
        Set(ByVal value As String)
            cStrINTERNAL_ID = value
        End Set
    End Property
    Private cStrPATIENT_MRN As Object
    Public Property PATIENT_MRN() As String
        Get
            Return cStrPATIENT_MRN
        End Get
        Set(ByVal value As String)
            cStrPATIENT_MRN = value
        End Set
    End Property
    Private cStrPATIENT_EMRN As Object
    Public Property PATIENT_EMRN() As String
        Get
            Return cStrPATIENT_EMRN
        End Get
        Set(ByVal value As String)
            cStrPATIENT_EMRN = value
        End Set
    End Property
    Private cStrPATIENT_NAME As Object
    Public Property PATIENT_NAME() As String
        Get
            Return cStrPATIENT_NAME
        End Get
        Set(ByVal value As String)
            cStrPATIENT_NAME = value
        End Set
    End Property
    Private cStrPATIENT_LAST As Object
    Public Property PATIENT_LAST() As String
        Get
            Return cStrPATIENT_LAST
        End Get
        Set(ByVal value As String)
            cStrPATIENT_LAST = value
        End Set
    End Property
    Private cStrPATIENT_FIRST As Object
    Public Property PATIENT_FIRST() As String
        Get
            Return cStrPATIENT_FIRST
        End Get
        Set(ByVal value As String)
            cStrPATIENT_FIRST = value
        End Set
    End Property
    Private cStrPATIENT_MIDDLE As Object
    Public Property PATIENT_MIDDLE() As String
        Get
            Return cStrPATIENT_MIDDLE
        End Get
        Set(ByVal value As String)
            cStrPATIENT_MIDDLE = value
        End Set
    End Property
    Private cStrPATIENT_SSN As Object
    Public Property PATIENT_SSN() As String
        Get
            Return cStrPATIENT_SSN
        End Get
        Set(ByVal value As String)
            cStrPATIENT_SSN = value
        End Set
    End Property
    Private cStrPATIENT_DOB As Object
    Public Property PATIENT_DOB() As String
        Get
            Return cStrPATIENT_DOB
        End Get
        Set(ByVal value As String)
            cStrPATIENT_DOB = value
        End Set
    End Property
    Private cStrPATIENT_SEX As Object
    Public Property PATIENT_SEX() As String
        Get
            Return cStrPATIENT_SEX
        End Get
        Set(ByVal value As String)
            cStrPATIENT_SEX = value
        End Set
    End Property
    Private cStrPATIENT_OTHER_NUMBER As Object
    Public Property PATIENT_OTHER_NUMBER() As String
        Get
            Return cStrPATIENT_OTHER_NUMBER
        End Get
        Set(ByVal value As String)
            cStrPATIENT_OTHER_NUMBER = value
        End Set
    End Property
    Private cStrENCOUNTER_ID As Object
    Public Property ENCOUNTER_ID() As String
        Get
            Return cStrENCOUNTER_ID
        End Get
        Set(ByVal value As String)
            cStrENCOUNTER_ID = value
        End Set
    End Property
    Private cStrSITE As Object
    Public Property SITE() As String
        Get
            Return cStrSITE
        End Get
        Set(ByVal value As String)
            cStrSITE = value
        End Set
    End Property
    Private cStrSITE_NAME As Object
    Public Property SITE_NAME() As String
        Get
            Return cStrSITE_NAME
        End Get
        Set(ByVal value As String)
            cStrSITE_NAME = value
        End Set
    End Property
    Private cStrSITE_CODE As Object
    Public Property SITE_CODE() As String
        Get
            Return cStrSITE_CODE
        End Get
        Set(ByVal value As String)
            cStrSITE_CODE = value
        End Set
    End Property
    Private cStrAPPT_NUMBER_EXT As Object
    Public Property APPT_NUMBER_EXT() As String
        Get
            Return cStrAPPT_NUMBER_EXT
        End Get
        Set(ByVal value As String)
            cStrAPPT_NUMBER_EXT = value
        End Set
    End Property
    Private cStrDATETIME_SERVICE As Object
    Public Property DATETIME_SERVICE() As String
        Get
            Return cStrDATETIME_SERVICE
        End Get
        Set(ByVal value As String)
            cStrDATETIME_SERVICE = value
        End Set
    End Property
    Private cStrDEPARTMENT As Object
    Public Property DEPARTMENT() As String
        Get
            Return cStrDEPARTMENT
        End Get
        Set(ByVal value As String)
            cStrDEPARTMENT = value
        End Set
    End Property
    Private cStrLOCATION As Object
    Public Property LOCATION() As String
        Get
            Return cStrLOCATION
        End Get
        Set(ByVal value As String)
            cStrLOCATION = value
        End Set
    End Property
    Private cStrVISIT_ID As Object
    Public Property VISIT_ID() As String
        Get
            Return cStrVISIT_ID
        End Get
        Set(ByVal value As String)
            cStrVISIT_ID = value
        End Set
    End Property
    Private cStrHOSPITAL_ORGID As Object
    Public Property HOSPITAL_ORGID() As String
        Get
            Return cStrHOSPITAL_ORGID
        End Get
        Set(ByVal value As String)
            cStrHOSPITAL_ORGID = value
        End Set
    End Property
    Private cStrADMIT_DATETIME As Object
    Public Property ADMIT_DATETIME() As String
        Get
            Return cStrADMIT_DATETIME
        End Get
        Set(ByVal value As String)
            cStrADMIT_DATETIME = value
        End Set
    End Property
    Private cStrDISCHARGE_DATETIME As Object
    Public Property DISCHARGE_DATETIME() As String
        Get
            Return cStrDISCHARGE_DATETIME
        End Get
        Set(ByVal value As String)
            cStrDISCHARGE_DATETIME = value
        End Set
    End Property
    Private cStrVISIT_LOCATION As Object
    Public Property VISIT_LOCATION() As String
        Get
            Return cStrVISIT_LOCATION
        End Get
        Set(ByVal value As String)
            cStrVISIT_LOCATION = value
        End Set
    End Property
    Private cStrROOM_NUMBER As Object
    Public Property ROOM_NUMBER() As String
        Get
            Return cStrROOM_NUMBER
        End Get
        Set(ByVal value As String)
            cStrROOM_NUMBER = value
        End Set
    End Property
    Private cStrVISIT_NUMBER_EXT As Object
    Public Property VISIT_NUMBER_EXT() As String
        Get
            Return cStrVISIT_NUMBER_EXT
        End Get
        Set(ByVal value As String)
            cStrVISIT_NUMBER_EXT = value
        End Set
    End Property
    Private cStrREFER_PROV_ID As Object
    Public Property REFER_PROV_ID() As String
        Get
            Return cStrREFER_PROV_ID
        End Get
        Set(ByVal value As String)
            cStrREFER_PROV_ID = value
        End Set
    End Property
    Private cStrREFER_PROV_CODE As Object
    Public Property REFER_PROV_CODE() As String
        Get
            Return cStrREFER_PROV_CODE
        End Get
        Set(ByVal value As String)
            cStrREFER_PROV_CODE = value
        End Set
    End Property
    Private cStrREFER_PROV_NAME As Object
    Public Property REFER_PROV_NAME() As String
        Get
            Return cStrREFER_PROV_NAME
        End Get
        Set(ByVal value As String)
            cStrREFER_PROV_NAME = value
        End Set
    End Property
    Private cStrOPTIONAL_FIELD1 As Object
    Public Property OPTIONAL_FIELD1() As String
        Get
            Return cStrOPTIONAL_FIELD1
        End Get
        Set(ByVal value As String)
            cStrOPTIONAL_FIELD1 = value
        End Set
    End Property
End Class
''' <summary>
''' Builds a pipe-delimited message with MSH, EVN, PID, TXA and OBX segments and writes it to a text
''' file. Callers fill the fields with MakeMSH, MakePID, MakeTXA and MakeOBX, then call
''' CreateHl7File. Every value is kept as a String, and the segment layout is fixed by the order of
''' concatenation in CreateHl7File.
''' </summary>
Public Class ClsHL7Msg
    ''' <summary>
    ''' MSH1 does two jobs: it is the first header field and also the separator CreateHl7File places
    ''' between every field of every segment, so changing it changes the delimiter of the whole
    ''' message.
    ''' </summary>
    Private cStrMSH1 As String
    Public Property MSH1() As String
        Get
            Return cStrMSH1
        End Get
        Set(ByVal value As String)
            cStrMSH1 = value
        End Set
    End Property
    Private cStrMSH2 As String
    Public Property MSH2() As String
        Get
            Return cStrMSH2
        End Get
        Set(ByVal value As String)
            cStrMSH2 = value
        End Set
    End Property
    Private cStrMSH3 As String
    Public Property MSH3() As String
        Get
            Return cStrMSH3
        End Get
        Set(ByVal value As String)
            cStrMSH3 = value
        End Set
    End Property
    Private cStrMSH4 As String
    Public Property MSH4() As String
        Get
            Return cStrMSH4
        End Get
        Set(ByVal value As String)
            cStrMSH4 = value
        End Set
    End Property
    Private cStrMSH5 As String
    Public Property MSH5() As String
        Get
            Return cStrMSH5
        End Get
        Set(ByVal value As String)
            cStrMSH5 = value
        End Set
    End Property
    Private cStrMSH6 As String
    Public Property MSH6() As String
        Get
            Return cStrMSH6
        End Get
        Set(ByVal value As String)
            cStrMSH6 = value
        End Set
    End Property
    Private cStrMSH7 As String
    Public Property MSH7() As String
        Get
            Return cStrMSH7
        End Get
        Set(ByVal value As String)
            cStrMSH7 = value
        End Set
    End Property
    Private cStrMSH8 As String
    Public Property MSH8() As String
        Get
            Return cStrMSH8
        End Get
        Set(ByVal value As String)
            cStrMSH8 = value
        End Set
    End Property
    Private cStrMSH9 As String
    Public Property MSH9() As String
        Get
            Return cStrMSH9
        End Get
        Set(ByVal value As String)
            cStrMSH9 = value
        End Set
    End Property
    Private cStrMSH10 As String
    Public Property MSH10() As String
        Get
            Return cStrMSH10
        End Get
        Set(ByVal value As String)
            cStrMSH10 = value
        End Set
    End Property
    Private cStrMSH11 As String
    Public Property MSH11() As String
        Get
            Return cStrMSH11
        End Get
        Set(ByVal value As String)
            cStrMSH11 = value
        End Set
    End Property
    Private cStrMSH12 As String
    Public Property MSH12() As String
        Get
            Return cStrMSH12
        End Get
        Set(ByVal value As String)
            cStrMSH12 = value
        End Set
    End Property
#Region "EVN 事件格式屬性"
    ''' <summary>
    ''' EVN1 and EVN2 are filled only by MakeMSH, so the event segment is empty unless the header
    ''' was built first.
    ''' </summary>
    Private cStrEVN1 As String
    Public Property EVN1() As String
        Get
            Return cStrEVN1
        End Get
        Set(ByVal value As String)
            cStrEVN1 = value
        End Set
    End Property
    Private cStrEVN2 As String
    Public Property EVN2() As String
        Get
            Return cStrEVN2
        End Get
        Set(ByVal value As String)
            cStrEVN2 = value
        End Set
    End Property
#End Region
#Region "PID 事件格式屬性"
    ''' <summary>
    ''' PID1 to PID20 are written out in order as the 20 fields of the PID line; MakePID sets all of
    ''' them, empty where it has no argument.
    ''' </summary>
    Private cStrPID1 As String
    Public Property PID1() As String
        Get
            Return cStrPID1
        End Get
        Set(ByVal value As String)
            cStrPID1 = value
        End Set
    End Property
    Private cStrPID2 As String
    Public Property PID2() As String
        Get
            Return cStrPID2
        End Get
        Set(ByVal value As String)
            cStrPID2 = value
        End Set
    End Property
    Private cStrPID3 As String
    Public Property PID3() As String
        Get
            Return cStrPID3
        End Get
        Set(ByVal value As String)
            cStrPID3 = value
        End Set
    End Property
    Private cStrPID4 As String
    Public Property PID4() As String
        Get
            Return cStrPID4
        End Get
        Set(ByVal value As String)
            cStrPID4 = value
        End Set
    End Property
    Private cStrPID5 As String
    Public Property PID5() As String
        Get
            Return cStrPID5
        End Get
        Set(ByVal value As String)
            cStrPID5 = value
        End Set
    End Property
    Private cStrPID6 As String
    Public Property PID6() As String
        Get
            Return cStrPID6
        End Get
        Set(ByVal value As String)
            cStrPID6 = value
        End Set
    End Property
    Private cStrPID7 As String
    Public Property PID7() As String
        Get
            Return cStrPID7
        End Get
        Set(ByVal value As String)
            cStrPID7 = value
        End Set
    End Property
    Private cStrPID8 As String
    Public Property PID8() As String
        Get
            Return cStrPID8
        End Get
        Set(ByVal value As String)
            cStrPID8 = value
        End Set
    End Property
    Private cStrPID9 As String
    Public Property PID9() As String
        Get
            Return cStrPID9
        End Get
        Set(ByVal value As String)
            cStrPID9 = value
        End Set
    End Property
    Private cStrPID10 As String
    Public Property PID10() As String
        Get
            Return cStrPID10
        End Get
        Set(ByVal value As String)
            cStrPID10 = value
        End Set
    End Property
    Private cStrPID11 As String
    Public Property PID11() As String
        Get
            Return cStrPID11
        End Get
        Set(ByVal value As String)
            cStrPID11 = value
        End Set
    End Property
    Private cStrPID12 As String
    Public Property PID12() As String
        Get
            Return cStrPID12
        End Get
        Set(ByVal value As String)
            cStrPID12 = value
        End Set
    End Property
    Private cStrPID13 As String
    Public Property PID13() As String
        Get
            Return cStrPID13
        End Get
        Set(ByVal value As String)
            cStrPID13 = value
        End Set
    End Property
    Private cStrPID14 As String
    Public Property PID14() As String
        Get
            Return cStrPID14
        End Get
        Set(ByVal value As String)
            cStrPID14 = value
        End Set
    End Property
    Private cStrPID15 As String
    Public Property PID15() As String
        Get
            Return cStrPID15
        End Get
        Set(ByVal value As String)
            cStrPID15 = value
        End Set
    End Property
    Private cStrPID16 As String
    Public Property PID16() As String
        Get
            Return cStrPID16
        End Get
        Set(ByVal value As String)
            cStrPID16 = value
        End Set
    End Property
    Private cStrPID17 As String
    Public Property PID17() As String
        Get
            Return cStrPID17
        End Get
        Set(ByVal value As String)
            cStrPID17 = value
        End Set
    End Property
    Private cStrPID18 As String
    Public Property PID18() As String
        Get
            Return cStrPID18
        End Get
        Set(ByVal value As String)
            cStrPID18 = value
        End Set
    End Property
    Private cStrPID19 As String
    Public Property PID19() As String
        Get
            Return cStrPID19
        End Get
        Set(ByVal value As String)
            cStrPID19 = value
        End Set
    End Property
    Private cStrPID20 As String
    Public Property PID20() As String
        Get
            Return cStrPID20
        End Get
        Set(ByVal value As String)
            cStrPID20 = value
        End Set
    End Property
#End Region
#Region "TXA 事件格式屬性"
    ''' <summary>
    ''' TXA1 to TXA20 become the 20 fields of the TXA line, each preceded by the separator.
    ''' </summary>
    Private cStrTXA1 As String
    Public Property TXA1() As String
        Get
            Return cStrTXA1
        End Get
        Set(ByVal value As String)
            cStrTXA1 = value
        End Set
    End Property
    Private cStrTXA2 As String
    Public Property TXA2() As String
        Get
            Return cStrTXA2
        End Get
        Set(ByVal value As String)
            cStrTXA2 = value
        End Set
    End Property
    Private cStrTXA3 As String
    Public Property TXA3() As String
        Get
            Return cStrTXA3
        End Get
        Set(ByVal value As String)
            cStrTXA3 = value
        End Set
    End Property
    Private cStrTXA4 As String
    Public Property TXA4() As String
        Get
            Return cStrTXA4
        End Get
        Set(ByVal value As String)
            cStrTXA4 = value
        End Set
    End Property
    Private cStrTXA5 As String
    Public Property TXA5() As String
        Get
            Return cStrTXA5
        End Get
        Set(ByVal value As String)
            cStrTXA5 = value
        End Set
    End Property
    Private cStrTXA6 As String
    Public Property TXA6() As String
        Get
            Return cStrTXA6
        End Get
        Set(ByVal value As String)
            cStrTXA6 = value
        End Set
    End Property
    Private cStrTXA7 As String
    Public Property TXA7() As String
        Get
            Return cStrTXA7
        End Get
        Set(ByVal value As String)
            cStrTXA7 = value
        End Set
    End Property
    Private cStrTXA8 As String
    Public Property TXA8() As String
        Get
            Return cStrTXA8
        End Get
        Set(ByVal value As String)
            cStrTXA8 = value
        End Set
    End Property
    Private cStrTXA9 As String
    Public Property TXA9() As String
        Get
            Return cStrTXA9
        End Get
        Set(ByVal value As String)
            cStrTXA9 = value
        End Set
    End Property
    Private cStrTXA10 As String
    Public Property TXA10() As String
        Get
            Return cStrTXA10
        End Get
        Set(ByVal value As String)
            cStrTXA10 = value
        End Set
    End Property
    Private cStrTXA11 As String
    Public Property TXA11() As String
        Get
            Return cStrTXA11
        End Get
        Set(ByVal value As String)
            cStrTXA11 = value
        End Set
    End Property
    Private cStrTXA12 As String
    Public Property TXA12() As String
        Get
            Return cStrTXA12
        End Get
        Set(ByVal value As String)
            cStrTXA12 = value
        End Set
    End Property
    Private cStrTXA13 As String
    Public Property TXA13() As String
        Get
            Return cStrTXA13
        End Get
        Set(ByVal value As String)
            cStrTXA13 = value
        End Set
    End Property
    Private cStrTXA14 As String
    Public Property TXA14() As String
        Get
            Return cStrTXA14
        End Get
        Set(ByVal value As String)
            cStrTXA14 = value
        End Set
    End Property
    Private cStrTXA15 As String
    Public Property TXA15() As String
        Get
            Return cStrTXA15
        End Get
        Set(ByVal value As String)
            cStrTXA15 = value
        End Set
    End Property
    Private cStrTXA16 As String
    Public Property TXA16() As String
        Get
            Return cStrTXA16
        End Get
        Set(ByVal value As String)
            cStrTXA16 = value
        End Set
    End Property
    Private cStrTXA17 As String
    Public Property TXA17() As String
        Get
            Return cStrTXA17
        End Get
        Set(ByVal value As String)
            cStrTXA17 = value
        End Set
    End Property
    Private cStrTXA18 As String
    Public Property TXA18() As String
        Get
            Return cStrTXA18
        End Get
        Set(ByVal value As String)
            cStrTXA18 = value
        End Set
    End Property
    Private cStrTXA19 As String
    Public Property TXA19() As String
        Get
            Return cStrTXA19
        End Get
        Set(ByVal value As String)
            cStrTXA19 = value
        End Set
    End Property
    Private cStrTXA20 As String
    Public Property TXA20() As String
        Get
            Return cStrTXA20
        End Get
        Set(ByVal value As String)
            cStrTXA20 = value
        End Set
    End Property
#End Region

#Region "OBX 事件格式屬性"
    ''' <summary>
    ''' OBX1 to OBX5 become the five fields of the OBX line.
    ''' </summary>
    Private cStrOBX1 As String
    Public Property OBX1() As String
        Get
            Return cStrOBX1
        End Get
        Set(ByVal value As String)
            cStrOBX1 = value
        End Set
    End Property
    Private cStrOBX2 As String
    Public Property OBX2() As String
        Get
            Return cStrOBX2
        End Get
        Set(ByVal value As String)
            cStrOBX2 = value
        End Set
    End Property
    Private cStrOBX3 As String
    Public Property OBX3() As String
        Get
            Return cStrOBX3
        End Get
        Set(ByVal value As String)
            cStrOBX3 = value
        End Set
    End Property
    Private cStrOBX4 As String
    Public Property OBX4() As String
        Get
            Return cStrOBX4
        End Get
        Set(ByVal value As String)
            cStrOBX4 = value
        End Set
    End Property
    Private cStrOBX5 As String
    Public Property OBX5() As String
        Get
            Return cStrOBX5
        End Get
        Set(ByVal value As String)
            cStrOBX5 = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Fills the 12 header fields and both event fields in one call. Because CreateHl7File reads
    ''' its separator from MSH1, this must run before CreateHl7File; without it every separator
    ''' would be an empty string and the fields of each segment would run together.
    ''' </summary>
    Public Sub MakeMSH(ByVal msgTime As String, ByVal msgType As String, ByVal msgID As String, ByVal EvnType As String, ByVal EvnTime As String)
        ' The separator that CreateHl7File reuses for every segment.
        MSH1 = "|"
        ' Encoding characters stored as a single field; CreateHl7File writes them directly after
        ' MSH1 with no separator between, giving "MSH|^~\&|..." at the start of the line.
        MSH2 = "^~\&"
        ' MSH3 to MSH6 are fixed literals, so every message carries the same four values whatever
        ' the arguments are.
        MSH3 = "MTMAN"
        MSH4 = "GLOBAL"
        MSH5 = "TOUCHWORKS"
        MSH6 = "PRIDETOR"
        MSH7 = msgTime
        ' Left empty on purpose so the header keeps its position count; it still emits as an empty
        ' slot, "||", between MSH7 and MSH9.
        MSH8 = String.Empty
        MSH9 = msgType
        MSH10 = msgID
        ' The last two header fields are also constants: "P" in MSH11 and "2.3" in MSH12.
        MSH11 = "P"
        MSH12 = "2.3"

        ' The event fields are set here rather than in a separate maker, so one call prepares both
        ' the MSH and EVN lines.
        EVN1 = EvnType
        EVN2 = EvnTime
    End Sub
    ''' <summary>
    ''' Takes only the six PID positions this message uses (1, 3, 5, 7, 18, 19) and blanks the other
    ''' fourteen. This resets any values left from an earlier use of the same instance, so reusing
    ''' an object for a second message cannot leak old patient fields.
    ''' </summary>
    Public Sub MakePID(ByVal strPID1 As String, ByVal strPID3 As String, ByVal strPID5 As String, ByVal strPID7 As String, ByVal strPID18 As String, ByVal strPID19 As String)
        PID1 = strPID1
        ' Unused positions are set to String.Empty, never skipped, because CreateHl7File always
        ' writes all 20 separators and the receiver finds fields by position.
        PID2 = String.Empty
        PID3 = strPID3
        PID4 = String.Empty
        PID5 = strPID5
        PID6 = String.Empty
        PID7 = strPID7
        PID8 = String.Empty
        PID9 = String.Empty
        PID10 = String.Empty
        PID11 = String.Empty
        PID12 = String.Empty
        PID13 = String.Empty
        PID14 = String.Empty
        PID15 = String.Empty
        PID16 = String.Empty
        PID17 = String.Empty
        PID18 = strPID18
        PID19 = strPID19
        PID20 = String.Empty
    End Sub
    ''' <summary>
    ''' Same pattern as MakePID: nine named TXA positions come from the arguments, and the other
    ''' eleven are reset to empty so each field keeps its fixed index in the output line.
    ''' </summary>
    Public Sub MakeTXA(ByVal strTXA2 As String, ByVal strTXA4 As String, ByVal strTXA6 As String, ByVal strTXA7 As String, ByVal strTXA9 As String, ByVal strTXA11 As String, ByVal strTXA12 As String, ByVal strTXA14 As String, ByVal strTXA16 As String)
        TXA1 = String.Empty
        TXA2 = strTXA2
        TXA3 = String.Empty
        TXA4 = strTXA4
        TXA5 = String.Empty
        TXA6 = strTXA6
        TXA7 = strTXA7
        TXA8 = String.Empty
        TXA9 = strTXA9
        TXA10 = String.Empty
        TXA11 = strTXA11
        TXA12 = strTXA12
        TXA13 = String.Empty
        TXA14 = strTXA14
        TXA15 = String.Empty
        TXA16 = strTXA16
        TXA17 = String.Empty
        TXA18 = String.Empty
        TXA19 = String.Empty
        TXA20 = String.Empty
    End Sub
    ''' <summary>
    ''' Only OBX2 and OBX5 carry data; OBX1, OBX3 and OBX4 are cleared so they emit as empty slots
    ''' between the separators.
    ''' </summary>
    Public Sub MakeOBX(ByVal strOBX2 As String, ByVal strOBX5 As String)
        OBX1 = String.Empty
        OBX2 = strOBX2
        OBX3 = String.Empty
        OBX4 = String.Empty
        OBX5 = strOBX5
    End Sub
    ''' <summary>
    ''' Assembles the five segments from the current property values and writes them as one file.
    ''' Returns True only when SaveTextToFile succeeds. Nothing is validated; properties never set
    ''' contribute empty text, because VB string concatenation treats Nothing as "".
    ''' </summary>
    Public Function CreateHl7File(ByVal strFileName As String) As Boolean
        Dim iRetCode As Boolean
        Dim strHL7 As String
        Dim s As String
        Dim CR As String
        ' vbCrLf ends each segment, so segments in the file are separated by carriage return plus
        ' line feed.
        CR = vbCrLf
        ' The separator is read from MSH1 once. If MakeMSH was never called, s is Nothing, which
        ' concatenates as an empty string.
        s = MSH1
        Dim msh As String
        ' The header line is built with no separator between "MSH" and MSH1, because MSH1 is
        ' itself the separator. With MakeMSH values the line begins "MSH|^~\&|", then MSH3 through
        ' MSH12 follow, each preceded by "|", for 11 separators in all.
        msh = "MSH" & MSH1 & MSH2 & s & MSH3 & s & MSH4 & s & MSH5 & s
        msh = msh & MSH6 & s & MSH7 & s & MSH8 & s & MSH9 & s & MSH10 & s
        msh = msh & MSH11 & s & MSH12

        Dim evn As String
        ' The event line is "EVN|" + EVN1 + "|" + EVN2, so it has exactly two separators.
        evn = "EVN" & s & EVN1 & s & EVN2

        Dim pid As String
        ' Every PID field is preceded by one separator, giving exactly 20 separators after "PID".
        ' Since MakePID leaves PID20 empty, the line ends with a trailing "|", for example "...|"
        ' + PID18 + "|" + PID19 + "|".
        pid = "PID" & s & PID1 & s & PID2 & s & PID3 & s & PID4 & s & PID5 & s & PID6 & s & PID7 & s & PID8 & s & PID9 & s & PID10
        pid = pid & s & PID11 & s & PID12 & s & PID13 & s & PID14 & s & PID15 & s & PID16 & s & PID17 & s & PID18 & s & PID19 & s & PID20

        Dim txa As String
        ' The same fixed 20-slot layout as PID: field n is always the text after the n-th
        ' separator, whether empty or not.
        txa = "TXA" & s & TXA1 & s & TXA2 & s & TXA3 & s & TXA4 & s & TXA5 & s & TXA6 & s & TXA7 & s & TXA8 & s & TXA9 & s & TXA10
        txa = txa & s & TXA11 & s & TXA12 & s & TXA13 & s & TXA14 & s & TXA15 & s & TXA16 & s & TXA17 & s & TXA18 & s & TXA19 & s & TXA20

        Dim obx As String
        ' Five separators follow "OBX", so the value passed to MakeOBX as strOBX5 is the text
        ' after the fifth "|".
        obx = "OBX" & s & OBX1 & s & OBX2 & s & OBX3 & s & OBX4 & s & OBX5

        ' Segment order is fixed as MSH, EVN, PID, TXA, OBX, and a line break follows the last
        ' segment too, so the file ends with CR LF.
        strHL7 = msh & CR & evn & CR & pid & CR & txa & CR & obx & CR

        ' The save result is passed straight back; a failure has already been shown to the user
        ' inside SaveTextToFile.
        If SaveTextToFile(strHL7, strFileName) = True Then
            iRetCode = True
        Else
            iRetCode = False
        End If
        Return iRetCode
    End Function
    ''' <summary>
    ''' Writes the whole text to FullPath in one call and returns True only if the open, write and
    ''' close all completed without an exception.
    ''' </summary>
    Private Function SaveTextToFile(ByVal strData As String, _
        ByVal FullPath As String, _
        Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Dim objReader As StreamWriter
        Try
            ' This StreamWriter constructor creates the file or overwrites an existing one, and
            ' writes UTF-8 by default; any existing content at FullPath is replaced, not appended
            ' to.
            objReader = New StreamWriter(FullPath)
            objReader.Write(strData)
            objReader.Close()
            bAns = True
        Catch Ex As Exception
            ' On failure the exception text is shown in a message box, which blocks the calling
            ' thread until the user dismisses it; the method then returns False.
            MsgBox(Ex.Message)
            ErrInfo = Ex.Message
        End Try
        ' bAns stays False unless every step before it in the Try block ran.
        Return bAns
    End Function
End Class
''' <summary>
''' Reads live keyboard state through user32: modifier and arbitrary key presses via
''' GetAsyncKeyState, and toggle state (such as Caps Lock or Num Lock) via GetKeyState. Every member
''' is Shared, so callers use the class without creating an instance.
''' </summary>
Public Class ClsKeyboardState

#Region "Properties"
    'Get the current Conrol key state
    Public Shared ReadOnly Property ControlKey As Boolean
        Get
            ' GetAsyncKeyState sets its high-order bit, &H8000, while the key is physically down.
            ' Masking with &H8000 leaves either 0 or &H8000, and Convert.ToBoolean turns any
            ' non-zero value into True.
            Return Convert.ToBoolean(GetAsyncKeyState(Keys.ControlKey) And &H8000)
        End Get
    End Property

    'Get the current Alt key state
    Public Shared ReadOnly Property AltKey As Boolean
        Get
            ' Keys.Menu is the Alt key's virtual-key code, so this property reports Alt.
            Return Convert.ToBoolean(GetAsyncKeyState(Keys.Menu) And &H8000)
        End Get
    End Property

    'Get the current Shift key state
    Public Shared ReadOnly Property ShiftKey As Boolean
        Get
            Return Convert.ToBoolean(GetAsyncKeyState(Keys.ShiftKey) And &H8000)
        End Get
    End Property

    'Get the current pressed state of a specific key
    Public Shared Function IsKeyPressed(ByVal key As Keys) As Boolean
        ' Same high-bit test as the modifier properties, applied to any key the caller passes.
        Return Convert.ToBoolean(GetAsyncKeyState(key) And &H8000)
    End Function
#End Region

#Region "Methodes"
    'Get the current state of a specific key (NumLock, CapsLock)
    Public Shared Function GetKeyboardState(ByVal key As Keys) As KeyState
        ' GetKeyState returns a Short: the high bit means the key is down, and the low bit means
        ' the key is toggled on.
        Dim iState As Short = GetKeyState(key)

        ' A set high bit makes the Short negative, so this test detects "down". It is checked
        ' first, so a held key returns Down even if it is also toggled, and the toggle information
        ' is not returned in that case.
        If iState < 0 Then
            ' Key is down
            Return KeyState.Down
        Else
            ' Determine low-order bit (off, on or error)
            Select Case iState
                ' Matching the whole value, not just the low bit, means only the exact values 1
                ' and 0 map to On and Off.
                Case 1
                    ' Key is on
                    Return KeyState.On
                Case 0
                    ' Key is off
                    Return KeyState.Off
                ' Any other non-negative value, meaning bits set besides the low one, is reported
                ' as Error.
                Case Else
                    ' Error
                    Return KeyState.Error
            End Select
        End If
    End Function
#End Region

#Region "API"
    ''' <summary>
    ''' Returns Integer here, while the high-bit tests above only look at bit 15, so the wider
    ''' return type does not change their result.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Integer
    ''' <summary>
    ''' Declared as returning Short so the sign check in GetKeyboardState can read the high-order
    ''' bit directly.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetKeyState")>
    Private Shared Function GetKeyState(ByVal nVirtKey As Keys) As Short
    End Function
#End Region

#Region "KeyState enumeration"
    ''' <summary>
    ''' Members take implicit values starting at zero: Error = 0, Off = 1, On = 2, Down = 3. An
    ''' uninitialised KeyState variable therefore reads as Error.
    ''' </summary>
    Enum KeyState As Integer
        [Error]
        Off
        [On]
        Down
    End Enum
#End Region
End Class
''' <summary>
''' Declares the user32 and kernel32 entry points and record layout used to measure time since the
''' last user input; the class itself exposes no members.
''' </summary>
Public Class ClsIdle

#Region "API"
    ''' <summary>
    ''' Record passed to GetLastInputInfo: cbSize holds the record's own size in bytes, and dwTime
    ''' receives the tick count at the last input event.
    ''' </summary>
    Private Structure LASTINPUTINFO

        ''' <summary>
        ''' In VB.NET, Long is a 64-bit integer.
        ''' </summary>
        Public cbSize As Long

        Public dwTime As Long

    End Structure

    ''' <summary>
    ''' Returns milliseconds since the system started. Subtracting dwTime from this value gives the
    ''' time elapsed since the last input.
    ''' </summary>
    Private Declare Function GetTickCount Lib "kernel32" () As Long

    ''' <summary>
    ''' Fills the record given to it with the last-input tick count.
    ''' </summary>
    Private Declare Function GetLastInputInfo Lib "user32" (ByVal plii As Object) As Long
#End Region

End Class
Namespace MTMANJSON

    ''' <summary>
    ''' Root object for a JSON payload with three parts: a header, a master section and a signature
    ''' block. Newtonsoft.Json maps each part by its attribute; Order fixes the serialisation order,
    ''' and Required.Always makes deserialisation throw if a part is missing.
    ''' </summary>
    Public Class Prinonex23
        ''' <summary>
        ''' PropertyName gives the camel-case JSON key ("headerField"), while the .NET property
        ''' keeps Pascal case; the other two parts follow the same pattern.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty(Order:=1, Required:=Newtonsoft.Json.Required.Always, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore, PropertyName:="headerField")>
        Public Property HeaderField As HeaderField

        <Newtonsoft.Json.JsonProperty(Order:=2, Required:=Newtonsoft.Json.Required.Always, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore, PropertyName:="master")>
        Public Property Master As Master

        <Newtonsoft.Json.JsonProperty(Order:=3, Required:=Newtonsoft.Json.Required.Always, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore, PropertyName:="digSign")>
        Public Property DigSign As DigSign
        ''' <summary>
        ''' Deserialises a whole payload in one call, using the shared settings object from
        ''' DranoRix.MTMANJSON.Converter. A payload missing headerField, master or digSign raises a
        ''' Newtonsoft.Json serialisation exception instead of returning a partly filled object.
        ''' </summary>
        Public Shared Function FromJson(ByVal json As String) As Prinonex23
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of Prinonex23)(json, DranoRix.MTMANJSON.Converter.Settings)
        End Function

    End Class

    ''' <summary>
    ''' Signature block of the payload. All three string fields are Required.Always, so each must be
    ''' present in the JSON and must not be null.
    ''' </summary>
    Public Class DigSign

        ''' <summary>
        ''' The three keys map in Order 1 to 3: startSignature, startCertificate and signerVersion,
        ''' each read and written as a plain string.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty(Order:=1, Required:=Newtonsoft.Json.Required.Always, PropertyName:="startSignature")>
        Public Property StartSignature As String

        <Newtonsoft.Json.JsonProperty(Order:=2, Required:=Newtonsoft.Json.Required.Always, PropertyName:="startCertificate")>
        Public Property StartCertificate As String

        <Newtonsoft.Json.JsonProperty(Order:=3, Required:=Newtonsoft.Json.Required.Always, PropertyName:="signerVersion")>
        Public Property SignerVersion As String

    End Class

End Namespace
