' Defines the constants, record layouts and global state that the rest of the program shares, all
' in one standard module so that every member is in scope project-wide without a qualifier. The
' constant-only structures act as named groups: callers write emConstants.ModeAdd or
' StatusConstants.docQAWaiting, and the comparisons are made against these literal values. The
' record structures (UserData, FileData, IgmMaster, CargoLine, ShipData, CustData) are value
' types, and the Pb-prefixed module variables each hold one current instance that any form can
' read or overwrite. Module fields are initialised once, in declaration order, before first use,
' so the path variables are built from PbstartupPath, which is declared above them. Connection
' strings, session data and selections start empty and must be assigned before code that reads
' them runs. System.Drawing is imported for the Rectangle type of DispSize.
Imports System.Drawing

''' <summary>
''' As a Module, every member here is implicitly Shared: there is one copy per process, and a value
''' written from one form is seen by every other form.
''' </summary>
Module CodeConstants

    ''' <summary>
    ''' The values are the literal field names, so changing a constant's value changes which field
    ''' is addressed, while renaming the constant does not. The Customer* values (ctName, ctCode,
    ''' ctContactName) match CustData's field names, and Customscode's value matches the CustCode
    ''' field of IgmMaster and CargoLine.
    ''' </summary>
    Public Structure fldNames
        Public Const VesselCode As String = "VesselCode"
        Public Const IMOVesselCode As String = "IMOVesselCode"
        Public Const Customscode As String = "CustCode"
        Public Const IMOCODE As String = "IMOCODE"
        Public Const VesselName As String = "VesselName"
        Public Const MasterName As String = "MasterName"
        Public Const VesselMasterName As String = "VesselMasterName"
        Public Const VesselFlag As String = "VesselFlag"
        Public Const VesselCallSign As String = "VesselCallSign"
        Public Const CustomerName As String = "ctName"
        Public Const CustomerCode As String = "ctCode"
        Public Const CustomerContactName As String = "ctContactName"
    End Structure
    Public Structure emConstants
        ''' <summary>
        ''' Four-letter role codes. Plain string equality in VB is case-sensitive under the default
        ''' binary compare, so a stored code must match these exactly, upper case included.
        ''' </summary>
        Public Const TerminalOperator As String = "TEOP"
        Public Const ShipLine As String = "TSMS"
        Public Const Transporter As String = "TSMT"
        Public Const MLO As String = "TSMM"
        Public Const Importer As String = "IMPA"
        Public Const NotifiedParty As String = "NOPY"
        Public Const ContainerAgent As String = "CNGA"

        ''' <summary>
        ''' Mode strings. ModeClone holds the same text as emMode.ModeClode, so either constant
        ''' matches a "Clone" value.
        ''' </summary>
        Public Const ModeClone As String = "Clone"
        Public Const ModeAdd As String = "Add"
        Public Const ModeModify As String = "Modify"
        Public Const ModeDelete As String = "Delete"

        ''' <summary>
        ''' Keys that name lookup lists. Each key is a distinct string, so one key selects exactly
        ''' one list.
        ''' </summary>
        Public Const PortListIndia As String = "IPORTLST"
        Public Const PortListWorld As String = "WPORTLST"
        Public Const CountryList As String = "CNTRYLST"
        Public Const Nationality As String = "NATLYLST"
        Public Const NationalityALL As String = "NATLYLSA"
        Public Const CodeList As String = "CDLST"
        Public Const Container As String = "CNTR"

        ''' <summary>
        ''' Code-list keys. The value decides the match, and the value can differ in case from the
        ''' constant's name: clCONT_Code carries the upper-case "CONT_CODE".
        ''' </summary>
        Public Const clPURP_CALL As String = "PURP_CALL"
        Public Const clPER_ID As String = "PER_ID"
        Public Const clSHIP_TYP As String = "SHIP_TYP"
        Public Const clCAR_DESC As String = "CAR_DESC"
        Public Const clIMDG_CD As String = "IMDG_CD"
        Public Const clPER_TR_IND As String = "PER_TR_IND"
        Public Const clCRW_RNK As String = "CRW_RNK"
        Public Const clGD_ONB As String = "GD_ONB"
        Public Const clEnt_type As String = "Ent_type"
        Public Const clEn_AO_type As String = "En_AO_type"
        Public Const clEdu_ql_lvl As String = "Edu_ql_lvl"
        Public Const clEqu_Status As String = "Equ_Status"
        Public Const clNat_cargo As String = "Nat_cargo"
        Public Const clState_code As String = "State_code"
        Public Const clPKG_CODE As String = "PKG_CODE"
        Public Const clEQU_Type As String = "EQU_Type"
        Public Const clCONT_Code As String = "CONT_CODE"



        ''' <summary>
        ''' User-type codes. Every value here has four characters, like the role codes above.
        ''' </summary>
        Public Const userJS As String = "JSMT"
        Public Const userJM As String = "JMMT"
        Public Const userJMPR As String = "JMPR"
        Public Const userJSPR As String = "JSPR"
        Public Const userJMMG As String = "JMMG"
        Public Const userJMKP As String = "JMKP"
        Public Const userJMNM As String = "JMNM"
        Public Const userAdmin As String = "ADMN"
    End Structure
    ''' <summary>
    ''' Holds a single constant whose text equals emConstants.ModeClone.
    ''' </summary>
    Public Structure emMode
        Public Const ModeClode As String = "Clone"
    End Structure
    ''' <summary>
    ''' Status and message keys, numeric accuracy values and sizes. The constants declared without
    ''' As take String as their type from their literal.
    ''' </summary>
    Public Structure MTConstants
        Public Const NoTemplate = "NoTemplate"
        Public Const NoDocument = "NoDocument"
        Public Const NoADocument = "NoADocument"
        Public Const DNSDocument = "DNSDocument"
        Public Const SingleTemplate = "SingleTemplate"
        Public Const MultiTemplate = "MultiTemplate"
        ''' <summary>
        ''' The key text differs from the constant name ("AlreadyOneDocument"), so any comparison or
        ''' persisted value uses that text, not the name Transcribing.
        ''' </summary>
        Public Const Transcribing = "AlreadyOneDocument"
        ''' <summary>
        ''' The stored key is "ReadFeedBack", with a capital B, and must match exactly.
        ''' </summary>
        Public Const FeedbackPending = "ReadFeedBack"
        Public Const NoDictation As String = "NO DICTATION"
        Public Const StatusChanged As String = "Status Changed."
        Public Const OperationFailed As String = "Operation Failed."
        Public Const UnEthicalUse As String = "UnEthicalUse"
        Public Const ImportantMsg As String = "ImportantMsg"

        ''' <summary>
        ''' Short values. The AUQ series falls as the letter rises: A 100, B 98, C 95, D 92, E 90.
        ''' This is the same A–E lettering used by Messages.AudErrorA through AudErrorE.
        ''' </summary>
        Public Const AccuracyMT As Short = 96
        Public Const AccuracyQA As Short = 99
        Public Const AccuracyAUQA As Short = 100
        Public Const AccuracyAUQB As Short = 98
        Public Const AccuracyAUQC As Short = 95
        Public Const AccuracyAUQD As Short = 92
        Public Const AccuracyAUQE As Short = 90

        ''' <summary>
        ''' Sizes held as Short.
        ''' </summary>
        Public Const WidthDatebig As Short = 110
        Public Const WidthDatesmall As Short = 70
        Public Const widthnamebig As Short = 150
        Public Const widthName100 As Short = 100
        Public Const widthNameDesc As Short = 300
        Public Const widthnamesmall As Short = 80
        Public Const widthnumbersmall As Short = 50
        Public Const widthnumberbig As Short = 100
        ''' <summary>
        ''' ConTimeout is the one Integer in this group, and it has to be: 60000 is above Short's
        ''' maximum of 32767.
        ''' </summary>
        Public Const ConTimeout As Integer = 60000
        Public Const widthZero As Short = 0
        Public Const width60 As Short = 60

        ''' <summary>
        ''' The only instance member. The constants are Shared and are reached through the type
        ''' name.
        ''' </summary>
        Public FileName As String
    End Structure
    ''' <summary>
    ''' Field-key names for HL7 data, where each value is spelled exactly like its constant's name.
    ''' version is the structure's instance field.
    ''' </summary>
    Public Structure HL7Constants
        Public version As Integer
        Public Const DICTATION_ID As String = "DICTATION_ID"
        Public Const SOURCE_FILENAME As String = "SOURCE_FILENAME"

        Public Const AUTHOR_ID As String = "AUTHOR_ID"
        Public Const AUTHOR_CODE As String = "AUTHOR_CODE"
        Public Const AUTHOR_NAME As String = "AUTHOR_NAME"
        Public Const AUTHOR_LAST As String = "AUTHOR_LAST"
        Public Const AUTHOR_FIRST As String = "AUTHOR_FIRST"
        Public Const AUTHOR_MIDDLE As String = "AUTHOR_MIDDLE"

        Public Const OUTBOUND_ID As String = "OUTBOUND_ID"
        Public Const DICTATION_DATETIME As String = "DICTATION_DATETIME"
        Public Const DICTATION_SIZE As String = "DICTATION_SIZE"

        Public Const DOCUMENT_NAME As String = "DOCUMENT_NAME"
        Public Const DOCUMENT_CODE As String = "DOCUMENT_CODE"
        Public Const PRIORITY As String = "PRIORITY"
        Public Const DESTINATION As String = "DESTINATION"
        Public Const DICTATION_MARKER As String = "DICTATION_MARKER"

        Public Const INTERNAL_ID As String = "INTERNAL_ID"
        Public Const PATIENT_MRN As String = "PATIENT_MRN"
        Public Const PATIENT_EMRN As String = "PATIENT_EMRN"
        Public Const PATIENT_NAME As String = "PATIENT_NAME"
        Public Const PATIENT_LAST As String = "PATIENT_LAST"
        Public Const PATIENT_FIRST As String = "PATIENT_FIRST"
        Public Const PATIENT_MIDDLE As String = "PATIENT_MIDDLE"
        Public Const PATIENT_SSN As String = "PATIENT_SSN"
        Public Const PATIENT_DOB As String = "PATIENT_DOB"
        Public Const PATIENT_SEX As String = "PATIENT_SEX"
        Public Const PATIENT_OTHER_NUMBER As String = "PATIENT_OTHER_NUMBER"

        Public Const ENCOUNTER_ID As String = "ENCOUNTER_ID"
        Public Const SITE As String = "SITE"
        Public Const SITE_NAME As String = "SITE_NAME"
        Public Const SITE_CODE As String = "SITE_CODE"
        Public Const APPT_NUMBER_EXT As String = "APPT_NUMBER_EXT"
        Public Const DATETIME_SERVICE As String = "DATETIME_SERVICE"
        Public Const DEPARTMENT As String = "DEPARTMENT"
        Public Const LOCATION As String = "LOCATION"
        Public Const VISIT_ID As String = "VISIT_ID"
        Public Const HOSPITAL_ORGID As String = "HOSPITAL_ORGID"
        Public Const ADMIT_DATETIME As String = "ADMIT_DATETIME"
        Public Const DISCHARGE_DATETIME As String = "DISCHARGE_DATETIME"
        Public Const VISIT_LOCATION As String = "VISIT_LOCATION"
        Public Const ROOM_NUMBER As String = "ROOM_NUMBER"
        Public Const VISIT_NUMBER_EXT As String = "VISIT_NUMBER_EXT"

        Public Const REFER_PROV_ID As String = "REFER_PROV_ID"
        Public Const REFER_PROV_CODE As String = "REFER_PROV_CODE"
        Public Const REFER_PROV_NAME As String = "REFER_PROV_NAME"
        Public Const OPTIONAL_FIELD1 As String = "OPTIONAL_FIELD1"
    End Structure
    ''' <summary>
    ''' Numeric status and action codes in separate bands: document workflow 0–12, audit end states
    ''' 16–19, uploaded 20, in-progress states 21–27, show-all 30, voice actions 101–120, document
    ''' actions 201–212 with user logout at 205–206, fp actions 301–308, and review and logout
    ''' states 1009–1020. No value repeats across the structure, so a single number identifies one
    ''' constant.
    ''' </summary>
    Public Structure StatusConstants
        Public intChangeID As Integer
        Public Const SelTypeDoc As String = "DOC"
        Public Const SelTypeVoc As String = "VOC"
        Public Const SelTypeUser As String = "USER"
        ''' <summary>
        ''' Each stage gets its own Waiting / Incomplete / EndJob codes. The numbers 13–15 are
        ''' unused, and QA3 sits at 8–10 after the QA and QA2 codes.
        ''' </summary>
        Public Const docMTWaiting As Short = 0
        Public Const docMTIncomplete As Short = 1
        Public Const docQAWaiting As Short = 2
        Public Const docQAIncomplete As Short = 3
        Public Const docQA2Waiting As Short = 4
        Public Const docQAEndJob As Short = 5
        Public Const docQa2Incomplete As Short = 6
        Public Const docQA2EndJob As Short = 7
        Public Const docQA3Waiting As Short = 8
        Public Const docQA3Incomplete As Short = 9
        Public Const docQA3Endjob As Short = 10
        Public Const docChkIncomplete As Short = 11
        Public Const docChkEndJob As Short = 12
        Public Const docAudMEndjob As Short = 16
        Public Const docAud1Endjob As Short = 17
        Public Const docAud2Endjob As Short = 18
        Public Const docAud3Endjob As Short = 19
        Public Const docUploaded As Short = 20

        ''' <summary>
        ''' Review codes sit at 1009–1011, far from the 0–30 band, so range checks written for 0–30
        ''' will not include them.
        ''' </summary>
        Public Const docRevWaiting As Short = 1009
        Public Const docRevReject As Short = 1010
        Public Const docSigned As Short = 1011

        ''' <summary>
        ''' These four are Integer while their neighbours are Short. In a comparison a Short widens
        ''' to Integer, so mixing the two types still compares by value.
        ''' </summary>
        Public Const docMTIncompleteLogout As Integer = 1016
        Public Const docQAIncompleteLogout As Integer = 1017
        Public Const docQA2IncompleteLogout As Integer = 1018
        Public Const docQA3IncompleteLogout As Integer = 1019
        Public Const docAutoIncomplete As Short = 1020

        ''' <summary>
        ''' In-progress codes 21–27. The order is not the stage order: QA3 is 27, after Chk 24, Rev
        ''' 25 and Aud 26.
        ''' </summary>
        Public Const docMtTranscribing As Short = 21
        Public Const docQATranscribing As Short = 22
        Public Const docQA2Transcribing As Short = 23
        Public Const docChkTranscribing As Short = 24
        Public Const docRevTranscribing As Short = 25
        Public Const docAudTranscribing As Short = 26
        Public Const docQA3Transcribing As Short = 27
        Public Const docShowALL As Short = 30

        ''' <summary>
        ''' Voice-allotment codes are not sequential by stage (QA3 is 115, GeneralQA1 is 119,
        ''' GeneralQA2 is 120), so they must be tested by exact value, not by numeric ranges.
        ''' </summary>
        Public Const vocAllotGeneral As Short = 101
        Public Const vocAllotMT As Short = 102
        Public Const vocAllotQA As Short = 103
        Public Const vocAllotQA2 As Short = 104
        Public Const vocAllotQA3 As Short = 115
        Public Const vocAllotGeneralQA2 As Short = 120
        Public Const vocAllotGeneralQA1 As Short = 119
        Public Const vocAllotMTQA As Short = 110
        Public Const vocAllotQAQA2 As Short = 111
        Public Const vocChangePhyCode As Short = 105
        Public Const vocChangePriorityHigh As Short = 106
        Public Const vocChangePriorityNormal As Short = 107
        Public Const vocdeleteDocument As Short = 108
        Public Const vocdeletevoicefile As Short = 109
        Public Const vocResetasNew As Short = 112
        Public Const vocResetVoiceOver As Short = 113
        Public Const vocUpdateVoiceFile As Short = 114

        ''' <summary>
        ''' Document action codes. 205 and 206 are taken by UsrLogout and UsrLogoutAll below, which
        ''' is why this band jumps from 204 to 211.
        ''' </summary>
        Public Const docSDstatusYes As Short = 201
        Public Const docSDstatusNo As Short = 202
        Public Const docChangePriorityHigh As Short = 203
        Public Const docChangePriorityNormal As Short = 204
        Public Const docChangePatientName As Short = 211
        Public Const docCopyDNSPatient As Short = 212

        Public Const UsrLogout As Short = 205
        Public Const UsrLogoutAll As Short = 206

        ''' <summary>
        ''' Codes 301–308, one per fp change action.
        ''' </summary>
        Public Const fpMTChange As Short = 301
        Public Const fpQAChange As Short = 302
        Public Const fpMTQAChange As Short = 303
        Public Const fpDelete As Short = 304
        Public Const fpCopyUserPriority As Short = 305
        Public Const fpCopyPhysicianPriority As Short = 306
        Public Const fpUserDNSChange As Short = 307
        Public Const fpUserDNSChangeGrp As Short = 308
    End Structure
    ''' <summary>
    ''' Per-session record for the signed-in user. PbUserData holds the live instance, and since
    ''' this is a structure, assigning it to a local makes an independent copy.
    ''' </summary>
    Public Structure UserData
        Public UserId As Integer
        Public UserName As String
        Public Password As String
        Public Category As String
        ''' <summary>
        ''' LogAs uses the UserCategory enum, whose underlying values run from 0 (MT) to 18
        ''' (RemoteAdministrator).
        ''' </summary>
        Public LogAs As UserCategory
        Public LoginID As Integer
        Public SessionID As String
        Public Stationname As String
        Public FullName As String
        Public phyCode As String
        Public hsName As String
        Public isAuditor As Boolean
        Public isManager As Boolean
        Public lastIdleTime As Date
        ''' <summary>
        ''' IntPtr holds a native handle value, and it is IntPtr.Zero until assigned.
        ''' </summary>
        Public HookID As IntPtr
        Public EnableSecurity As Boolean
        Public EnableLogging As Boolean

        Public SelAgentPortID As Integer  'Used for all active IGMs across all vessels
        Public SelIGMID As Integer  'Used Only for FOC
        Public DefaultAgentPortID As Integer  'Used for Customer- Lot Creator  one vessel active per time
    End Structure
    ''' <summary>
    ''' One imported row, with every column kept as text except hs_id.
    ''' </summary>
    Public Structure XLValue
        Public EncounterID As String
        Public AppointmentTime As String
        Public AppointmentType As String
        Public MRN As String
        Public FirstName As String
        Public LastName As String
        Public MiddleName As String
        Public DOB As String
        Public Provider As String
        Public RefProvider As String
        Public hs_id As Integer
    End Structure
    ''' <summary>
    ''' Positions 1 to 10 in the same order as XLValue's string fields, EncounterID through
    ''' RefProvider. The numbering starts at 1, not 0, and hs_id has no position.
    ''' </summary>
    Public Structure XLData
        Public Const EncounterID As Short = 1
        Public Const AppointmentTime As Short = 2
        Public Const AppointmentType As Short = 3
        Public Const MRN As Short = 4
        Public Const FirstName As Short = 5
        Public Const LastName As Short = 6
        Public Const MiddleName As Short = 7
        Public Const DOB As Short = 8
        Public Const Provider As Short = 9
        Public Const RefProvider As Short = 10
        Public version As Short
    End Structure
    ''' <summary>
    ''' Five Integer identifiers and priorities grouped as one record.
    ''' </summary>
    Public Structure fpData
        Public fp_id As Integer
        Public mtuser_id As Integer
        Public phy_id As Integer
        Public mt_priority As Integer
        Public qa_priority As Integer
    End Structure
    ''' <summary>
    ''' Period keys. The constant ab carries "DATE" alongside the WEEK, MONTH, YEAR and RANGE keys,
    ''' and mode is the instance field.
    ''' </summary>
    Public Structure DateMode
        Public mode As Short
        Public Const ab As String = "DATE"
        Public Const WeekMode As String = "WEEK"
        Public Const MonthMode As String = "MONTH"
        Public Const YearMode As String = "YEAR"
        Public Const RangeMode As String = "RANGE"
    End Structure
    ''' <summary>
    ''' Result codes exchanged as strings. A caller tests a returned string against these values
    ''' with exact equality, so the spelling and case must not change. CUSTMESSAGE is an instance
    ''' field that can carry free text next to a code.
    ''' </summary>
    Public Structure DSReturn
        Public Const LOGPWERR As String = "LOGERRINVALIDPASSWORD"
        Public Const LOGCONFAIL As String = "LOGERRCONNECTIONFAILED"
        Public Const LOGCONPASS As String = "LOGCONNECTIONSUCCESS"
        Public Const ERRORRET As String = "UNSPECIFIEDERROR"
        Public Const ALREADYLOGGED As String = "ALREADYLOGGED"
        Public Const LOGOUTSUCCESS As String = "LOGOUTSUCCESS"
        Public Const LOGINSUCCESS As String = "LOGINSUCCESS"
        Public Const LOGFAIL As String = "LOGINFAILED"
        Public Const NODOCUMENT As String = "NODOCUMENT"
        Public Const ERRMINVERSION As String = "ERRMINVERSION"
        Public Const ERRALREADYEXISTS As String = "ERRALREADYEXISTS"
        Public Const ERRMODNOTALLOWED As String = "ERRMODNOTALLOWED"
        Public Const ERRINPUTPARAMETERS As String = "ERRINPUTPARAMETERS"
        Public Const ERROPERATIONFAILED As String = "ERROPERATIONFAILED"
        Public Const DELETESUCCESS As String = "DELETESUCCESS"
        Public Const DELETEFAILED As String = "DELETEFAILED"
        Public Const SETSUCCESS As String = "SETSUCCESS"
        Public Const SETFAILED As String = "SETFAILED"
        Public Const CARGOEXISTS As String = "CARGOEXISTS"

        Public CUSTMESSAGE As String
    End Structure
    ''' <summary>
    ''' Values are assigned implicitly from 0 upward, as the trailing comments record. Inserting or
    ''' reordering a member shifts every later number, which would change the meaning of any
    ''' category already stored as a number. The remote variants occupy 10–18.
    ''' </summary>
    Enum UserCategory
        MT                  '0
        QA1                 '1
        QA2                 '2
        QA3                 '3
        CHK                 '4
        Audit               '5
        Client              '6
        Supervisor          '7
        Administrator       '8
        Guest               '9
        RemoteMT            '10
        RemoteQA            '11
        RemoteQA2           '12
        RemoteQA3           '13
        RemoteChk           '14
        RemoteClient        '15
        RemoteAudit         '16
        RemoteSupervisor    '17
        RemoteAdministrator '18

    End Enum

    ''' <summary>
    ''' Implicit values 0 (None) to 4 (Administrator).
    ''' </summary>
    Enum UserSecurity
        None
        AuditorOnly
        ManagerOnly
        ManagerandAuditor
        Administrator
    End Enum
    ''' <summary>
    ''' Implicit values 0 to 3. ConnectionSuccess is 3, so a default-initialised ConERROR variable
    ''' holds PasswordLength (0), not success.
    ''' </summary>
    Enum ConERROR
        PasswordLength
        InvalidPassword
        ConnectionFailed
        ConnectionSuccess
    End Enum

    ''' <summary>
    ''' Backed by Integer with values 0 to 5. WordNotSupported is last, at 5, and an unassigned
    ''' variable defaults to Word95 (0).
    ''' </summary>
    Public Enum Wordversion As Integer
        Word95
        Word2000
        Word2002
        Word2003
        Word2007
        WordNotSupported
    End Enum

    ''' <summary>
    ''' Custom .NET numeric formats. A comma between digit placeholders only turns on grouping, and
    ''' the group sizes come from the current culture. Under a culture that groups by three,
    ''' 1234567.5 with CurrencyFormat becomes 1,234,567.50, and the 0.00 forces exactly two
    ''' decimals.
    ''' </summary>
    Public Structure FormatStrings
        Public Const CurrencyFormat As String = "##,##,##,##0.00"
        ''' <summary>
        ''' Always three decimals: 12.5 gives 12.500.
        ''' </summary>
        Public Const WeightFormat As String = "##,##,##0.000"
        ''' <summary>
        ''' No decimal places, so the value is rounded to a whole number when formatted.
        ''' </summary>
        Public Const NumberFormat As String = "##,##,##,##0"

        ''' <summary>
        ''' In a custom DateTime format, T, + and 5 are copied as literal text, so the +5:30 offset
        ''' is written as fixed text and is not taken from the value's own offset. The : is the
        ''' culture's time separator.
        ''' </summary>
        Public Const DateUniversal As String = "yyyy-MM-ddTHH:mm:ss+5:30"
        ''' <summary>
        ''' Twelve digits in 24-hour form with no separators, so strings in this format sort in time
        ''' order as plain text.
        ''' </summary>
        Public Const DateSystem As String = "yyyyMMddHHmm"
        ''' <summary>
        ''' Month first, while DateFormatIST is day first. Parsing text with the wrong one swaps day
        ''' and month, or fails when the day is above 12.
        ''' </summary>
        Public Const DateOnly As String = "MM-dd-yyyy"
        Public Const DateTime01 As String = "yyyy-MM-dd HH:mm:ss"
        Public Const DateOnly2 As String = "MMddyyyy"
        ''' <summary>
        ''' Placeholder text for empty values. NullValue and NullDateValue hold the same "--".
        ''' </summary>
        Public Const NullValue As String = "--"
        Public Const NullDateValue As String = "--"

        ''' <summary>
        ''' In a custom format, / is the date-separator specifier and is replaced by the culture's
        ''' separator unless the invariant culture is used.
        ''' </summary>
        Public Const DateFormatIST As String = "dd/MM/yyyy"
        Public Const DateFormatISTLong As String = "dd/MM/yyyy HH:mm:ss"
        Public Const DateOnlyISO As String = "yyyyMMdd"
        Public Const TimeOnlyISO As String = "THH:mm"
        Public Version As Short

        ''' <summary>
        ''' The three parts form one expression only when joined in order: parts 1 and 2 end in | to
        ''' start the next alternative, and the backreferences \3 and \4 in parts 2 and 3 count the
        ''' capture groups of the earlier parts. .NET rejects a pattern that refers to an undefined
        ''' group. Part 1 accepts day 31 in 31-day months and days 29–30 in every month except month
        ''' 2. Each \n requires the same separator (/, - or .) on both sides.
        ''' </summary>
        Public Const RegExDateyyyymmdd1 As String = "^(?:(?:1[6-9]|[2-9]\d)?\d{2})(?:(?:(\/|-|\.)(?:0?[13578]|1[02])\1(?:31))|(?:(\/|-|\.)(?:0?[13-9]|1[0-2])\2(?:29|30)))$|"
        ''' <summary>
        ''' Day 29 of month 2 in leap years only. The last two digits must be divisible by 4, or for
        ''' century years the first two digits must be 16 or a multiple of 4, so 20 passes and 19
        ''' fails.
        ''' </summary>
        Public Const RegExDateyyyymmdd2 As String = "^(?:(?:(?:1[6-9]|[2-9]\d)?(?:0[48]|[2468][048]|[13579][26])|(?:(?:16|[2468][048]|[3579][26])00)))(\/|-|\.)0?2\3(?:29)$|"
        ''' <summary>
        ''' Days 1–28 for any month 1–12, with or without a leading zero. The year is an optional
        ''' century (16–99) followed by two digits.
        ''' </summary>
        Public Const RegExDateyyyymmdd3 As String = "^(?:(?:1[6-9]|[2-9]\d)?\d{2})(\/|-|\.)(?:(?:0?[1-9])|(?:1[0-2]))\4(?:0?[1-9]|1\d|2[0-8])$"
    End Structure
    Public Structure ValidRegEx
        ''' <summary>
        ''' Optional minus sign, one to eight integer digits, and up to two decimals. A trailing dot
        ''' such as "12." passes because \d{0,2} allows zero digits, and ".5" passes through the
        ''' third alternative. Nine integer digits fail.
        ''' </summary>
        Public Const RegCurrency As String = "(^-?\d\d{0,7}\.\d{0,2}$)|(^-?\d\d{0,7}$)|(^-?\.\d\d{0,1}$)"
        ''' <summary>
        ''' One to eight digits, with an optional leading minus sign.
        ''' </summary>
        Public Const RegNumber As String = "(^-?\d\d{0,7}$)"
        ''' <summary>
        ''' Up to seven integer digits and three decimals, so "123456.789" passes and "12345678"
        ''' fails.
        ''' </summary>
        Public Const RegWeight As String = "(^-?\d\d{0,6}\.\d{0,3}$)|(^-?\d\d{0,6}$)|(^-?\.\d\d{0,2}$)"
        ''' <summary>
        ''' At most two integer digits and two decimals.
        ''' </summary>
        Public Const RegPercent As String = "(^-?\d\d{0,1}\.\d{0,2}$)|(^-?\d\d{0,1}$)|(^-?\.\d\d{0,1}$)"

        ''' <summary>
        ''' A capital, then a lowercase letter, then another capital within one word; the lookahead
        ''' ends the match at a word boundary without consuming it.
        ''' </summary>
        Public Const RegCamelCase As String = "[A-Z]\w*[a-z]\w*[A-Z]\w*(?=\b)"
        ''' <summary>
        ''' Lookaheads require at least one digit and one ASCII letter. The whole input must be 8 to
        ''' 40 printable ASCII characters, space included.
        ''' </summary>
        Public Const RegvalidPWD As String = "^(?=.*\d)(?=.*([a-z]|[A-Z]))([\x20-\x7E]){8,40}$"
        ''' <summary>
        ''' Loose check: word characters, an @, then non-space text. It is unanchored, so a match
        ''' anywhere in the input counts.
        ''' </summary>
        Public Const RegEmail As String = "\w+[@][^\s]+"
        ''' <summary>
        ''' Only lowercase letters match unless RegexOptions.IgnoreCase is passed. It is unanchored,
        ''' so surrounding text does not prevent a match.
        ''' </summary>
        Public Const RegEmail2 As String = "[a-z0-9!#$%&'*+/=?^_`{|}~-]+(?:\.[a-z0-9!#$%&'*+/=?^_`{|}~-]+)*@(?:[a-z0-9](?:[a-z0-9-]*[a-z0-9])?)"

        ''' <summary>
        ''' Unanchored, so IsMatch succeeds when a letter appears anywhere in the input. The \w also
        ''' admits digits and underscores after the first letter.
        ''' </summary>
        Public Const RegAlpha As String = "[a-zA-Z]\w*"
        Public Const RegAlphaNum As String = "[0-9a-zA-Z]\w*"

        Public Const RegCreditYear As String = ""

        ''' <summary>
        ''' The four BanChar patterns differ in their sets: 1 adds the straight and curly
        ''' apostrophes, 3 keeps the apostrophes but drops the colon, and Banchar2 matches a space
        ''' followed by a word, optionally in quotes.
        ''' </summary>
        Public Const RegBanChar As String = "[/:+]"
        Public Const RegBanChar1 As String = "[/:+'’]"
        Public Const RegBanchar2 As String = " '?\b[0-9A-Za-z']+\b'?"
        Public Const RegBanChar3 As String = "[/+'’]"

        Public Const ErrCurrency As String = "Not a Valid Amount! (ex:1234567.89)"
        Public Const ErrPercent As String = "Not a Valid Percent! (ex:0.01-100)"
        Public Const ErrNumber As String = "Not a Valid Number! (ex:1234567)"
        Public Const ErrWeight As String = "Not a valid Weight! (ex:123456.789)"

        Public Const ErrAlpha As String = "Invalid characters in input!"
        Public Const ErrAlphaNum As String = "Invalid characters in input!"

        Public Const ErrEmail As String = "Not a Valid Email ID! (ex:abc@abc.com"
        Public Const ErrvalidPWD As String = "Not a Valid Password! (Must Contain Atleast One Uppercase, One Lowercase, One Special Character and One Number with 8-12 characters)"


        ''' <summary>
        ''' The only instance member of this constant group.
        ''' </summary>
        Public Mode As Boolean

    End Structure

    Public Structure CompanyInfo
        Public Const Company As String = "Demo from Contoso Systems"
        Public Const Address As String = "Unit 4B, Second Level,"
        Public Const Address2 As String = "Sample Park,"
        Public Const city As String = "Sample City - 000000"
        Public Version As Short
    End Structure

    ''' <summary>
    ''' CurVersion is an Integer, so comparing it with another Integer uses numeric order, whereas
    ''' AppVersion is text. MaxUsers is a Short.
    ''' </summary>
    Public Structure ProductInfo
        Public Const AppName As String = "DranoRix®"
        Public Const AppVersion As String = "2.21.2207.29p"
        Public Const AppTitle As String = "DranoRix® 2.21"
        Public Const ErrAppTitle As String = "Error: DranoRix® 2.21"
        Public Const InfoAppTitle As String = "Info: DranoRix® 2.21"
        Public Const Company As String = "Contoso Systems"
        Public Const CopyRight As String = "© 2022 Contoso Systems"
        Public Const CopyInfo As String = "© 2022 Contoso Systems. All rights reserved."
        Public Const CurVersion As Integer = 220729
        Public Const MaxUsers As Short = 10
        Public Const CopyrightText As String = "This Program is Protected By US and International Copyright laws."
        Public BuildVersion As Short
    End Structure

    ''' <summary>
    ''' Colours are stored as packed Integers, not Color values, so a consumer must convert them.
    ''' Color.FromArgb(Integer) would read the top byte as alpha, and that byte is 0 in every value
    ''' here.
    ''' </summary>
    Public Structure MyColorSettings
        Public Const BackColor As Integer = &HFFFFFF
        Public Const ForeColor As Integer = &H0
        Public Const SelBackColor As Integer = &H808080
        Public Const SelForeColor As Integer = &H0

        Public Const altBackColor As Integer = &HBDAA9C
        Public Const altForeColor As Integer = &H0
        Public ver As String
    End Structure

    ''' <summary>
    ''' The names take the root-namespace-dot-file-name shape of embedded resources, so renaming a
    ''' report file means changing its value here.
    ''' </summary>
    Public Structure ReportFormNames
        Public Const form3 As String = "DranoRix.form3.rdlc"
        Public Const igmchecklist As String = "DranoRix.form3-igm-checklist.rdlc"
        Public Const rptigmCheckList As String = "DranoRix.rptigmCheckList.rpt"

    End Structure

    ''' <summary>
    ''' Voyage header record, held live in pbIgmMaster. AgentPortID is a String here, while
    ''' UserData.SelAgentPortID and DefaultAgentPortID are Integers, so moving a value between them
    ''' needs a conversion. Unset Date fields hold Date.MinValue.
    ''' </summary>
    Public Structure IgmMaster
        Public IgmID As Integer
        Public AgentPortID As String
        Public IceGateID As String
        Public JobMode As String
        Public JobNo As Integer
        Public JobDate As DateTime
        Public CustCode As String
        Public IGMNo As String
        Public IGMDate As DateTime
        Public IMOVesselCode As String
        Public VesselCode As String
        Public VoyageNo As String
        Public ShipLineCode As String
        Public ShipAgentCode As String
        Public MasterName As String
        Public PortOfArrival As String
        Public LastPortCalled As String
        Public PortCalledSNo12 As String
        Public PortCalledSNo13 As String
        Public VesselType As String
        Public TotalNoLines As String
        Public CargoDesc As String
        ''' <summary>
        ''' Arrival date and time are kept apart: a Date field plus a String time.
        ''' </summary>
        Public ExpArrDate As Date
        Public ExpArrTime As String
        Public LightHouseDues As String
        Public SBCargo As String
        Public ShipStoreDecl As String
        Public CrewListDecl As String
        Public PassengerList As String
        Public CrewEffectDecl As String
        Public MaritimeDecl As String
        Public CargoDecl As String
        Public TerminalOCode As String
        Public IGM_Ready As Integer
        Public IGM_Sent_Time As DateTime
        Public IGM_AckRecdTime As DateTime
        Public VesselFlag As String
        Public VesselMasterNationality As String
        Public PortofOrigin As String
        Public NextPort As String
        Public VesselName As String
        Public MultiVoyage As Integer
        Public SiteigmCLFormat As Integer
    End Structure
    ''' <summary>
    ''' One cargo line. IgmID ties it to an IgmMaster. JobNo and IGMDate are Strings here but
    ''' Integer and DateTime in IgmMaster, so copying between the two records needs conversion.
    ''' Counts, weights and volumes are also text and must be parsed before arithmetic.
    ''' </summary>
    Public Structure CargoLine
        Public CargoLineID As Integer
        Public IgmID As Integer
        Public AddMode As String
        Public JobNo As String
        Public JobDate As Date
        Public CustCode As String

        Public IMOVesselCode As String
        Public VesselCode As String
        Public VoyageNo As String
        Public IGMNo As String
        Public IGMDate As String

        Public LineNo As String
        Public SubLineNo As String
        Public BLNo As String
        Public BLDate As Date
        Public PortLoad As String
        Public PortDest As String
        Public HouseBLNo As String
        Public HouseBLDate As Date
        ''' <summary>
        ''' ImporterCode and NOPYCode are Integers, while the names and addresses that go with them
        ''' are text.
        ''' </summary>
        Public ImporterCode As Integer
        Public ImporterName As String
        Public ImpAddress1 As String
        Public ImpAddress2 As String
        Public ImpAddress3 As String
        Public NOPYCode As Integer
        Public NameOfParty As String
        Public PartyAddress1 As String
        Public PartyAddress2 As String
        Public PartyAddress3 As String
        Public NatureOfCargo As String
        Public ItemType As String
        Public CargoMove As String
        Public PortDischarge As String
        Public NumberPack As String
        Public TypePack As String
        Public GrossWeight As String
        Public UnitOfWeight As String
        Public GrossVolume As String
        Public UnitVolume As String
        Public MarksNum As String
        Public GoodsDesc As String
        Public UNOCode As String
        Public IMOCode As String
        Public TransitBondNo As String
        Public CarrierCode As String
        Public ModeofTransport As String
        Public MLOCode As String
        Public igmCLImporter As String
        Public igmCLConsignee As String
    End Structure

    ''' <summary>
    ''' State of the currently open voice and document file, held live in PbFileData. PatientNameold
    ''' keeps the earlier name next to PatientName. Accuracy has the same Short type as the
    ''' MTConstants accuracy values.
    ''' </summary>
    Public Structure FileData
        Public VoicefileName As String
        Public voiceFileExt As String
        Public VoiceFileID As Integer
        Public DocumentFileID As Integer
        Public DocumentDetID As Integer
        Public PatientName As String
        Public PatientNameold As String
        Public LineCount As Integer
        Public Pagecount As Short
        Public VoiceOver As Boolean
        Public SendJobStatus As Boolean
        Public TemplateCount As Short
        Public TemplateID As Integer
        Public TemplateSDLines As Integer
        Public TemplateNOSDStatus As Boolean
        Public Accuracy As Short
        Public FeedBack As String

        Public Ret2General As Boolean
        Public intHl7_id As Integer
        Public IsHL7 As Boolean
        Public isDNSFile As Boolean
        Public PatientNameStyle As Integer
        Public Auditlevel As Short
    End Structure

    ''' <summary>
    ''' Customer record. ctName, ctCode and ctContactName are spelled exactly as the fldNames
    ''' Customer* values.
    ''' </summary>
    Public Structure CustData
        Public ctId As Integer
        Public ctCode As String
        Public ctName As String
        Public ctAddress1 As String
        Public ctAddress2 As String
        Public ctAddress3 As String
        Public ctEmailID As String
        Public ctPhone As String
        Public ctContactName As String
        Public ctClientType As String
        Public ctMode As String
    End Structure

    ''' <summary>
    ''' Explicit values 0–5. Blank is 0, which is also what an unassigned variable of this type
    ''' holds.
    ''' </summary>
    Enum igm_CheckList_Options
        Blank = 0
        Importer = 1
        Consignee = 2
        ToOrder = 3
        SameAsImporter = 4
        SameAsConsignee = 5
    End Enum

    ''' <summary>
    ''' Vessel record. Tonnage and dues are Integers, while drafts, capacity and speed are text.
    ''' VesselName, VesselFlag, VesselCallSign and VesselMasterName match the fldNames values of the
    ''' same spelling.
    ''' </summary>
    Public Structure ShipData
        Public Vessel_ID As Integer
        Public VesselMode As String
        Public IMOCode As String
        Public VesselCallSign As String
        Public VesselName As String
        Public VesselFlag As String
        Public VesselYBLT As String
        Public VesselClass As String
        Public VesselType As String
        Public VesselOwnerName As String
        Public VesselOwnerEmailID As String
        Public VesselMobile As String
        Public VesselTelNo As String
        Public VesselMasterName As String
        Public VesselMasterNationality As String
        Public VesselMasterEmailID As String
        Public VesselMasterContact As String
        Public PortofOrigin As String
        Public PortofArrival As String
        Public LastPortCalled As String
        Public PortCalledSNo12 As String
        Public PortCalledSNo13 As String
        Public NextPortCalled As String
        Public CargoDesc As String
        Public VesselGRT As Integer
        Public VesselNRT As Integer
        Public LightHouseDues As Integer
        Public VesselDWT As Integer
        Public VesselPortDraft As String
        Public VesselHSDraft As String
        Public VesselECAP As String
        Public VesselRFPT As String
        Public VesselSpeed As String
    End Structure

    ''' <summary>
    ''' Two status texts, with mode as the instance field.
    ''' </summary>
    Public Structure Str_Status
        Public mode As Boolean
        Public Const STR_MTComplete As String = "MT Complete"
        Public Const STR_QA1Complete As String = "QA1 Complete"
    End Structure

    ''' <summary>
    ''' Implicit values 0 to 26 in declaration order. PbPrintReport starts at JobListPortWise (0)
    ''' until assigned, and inserting a member renumbers all later ones.
    ''' </summary>
    Enum ReportListType
        JobListPortWise
        JobListCompWise
        DailyLineCount
        WeeklyLineCount
        MISDailyLineCount
        MISDNSDailyLineCount
        MISWeeklyLineCount
        MISMonthlyLineCount
        CurrentLineCount
        WeeklyAuditFBReport
        MonthlyAuditFBReport
        AuditFBReport02Monthly
        AuditFBReport02Weekly
        AuditFBReport03Monthly
        AuditFBReport03Weekly
        MISMonthlyFeedbackList
        MISWeeklyFeedbackList
        MISDailyFeedbackList
        MISAuditReport
        BillDailyLineCount
        BillMonthlyLineCount1
        BillMonthlyLineCount2
        NOSDDailyLineCount
        NOSDMonthlyLineCount1
        NOSDMonthlyLineCount2
        LoginTimeReportDaily
        PDailyLineCount

    End Enum

    ''' <summary>
    ''' UserPrintCombo is 0 and MISPrintCombo is 1.
    ''' </summary>
    Enum ReportPrintType
        UserPrintCombo
        MISPrintCombo

    End Enum

#Region "----MT : Public Constants ----"

    '----MT : Public Constants ----

    Public PbstartupPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\DranoRix Documents"
    ''' <summary>
    ''' A machine-wide folder shared by all users, unlike the per-user Documents folder behind
    ''' PbstartupPath. The folders are named here but not created.
    ''' </summary>
    Public PbSecurePath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Contoso Systems\Logs"

    ''' <summary>
    ''' These paths are computed once from PbstartupPath during module initialisation. Fields
    ''' initialise in declaration order, so PbstartupPath must stay declared above them; otherwise
    ''' &amp; would treat Nothing as an empty string and yield a relative path like
    ''' "\Data\PortListIndia.xml". Assigning PbstartupPath later does not update them.
    ''' </summary>
    Public PbPortListXMLIndia As String = PbstartupPath & "\Data\PortListIndia.xml"
    Public PbPortListXMLWorld As String = PbstartupPath & "\Data\PortListWorld.xml"
    ''' <summary>
    ''' Fixed temp file names under the user's folder, so each write replaces the previous file of
    ''' the same name.
    ''' </summary>
    Public PbXmlFileName As String = PbstartupPath & "\temp\TempXML.xml"
    Public pbOpenFileName As String = PbstartupPath & "\temp\Temp.doc"
    Public pbOpenFileName1 As String = PbstartupPath & "\temp\Temp1.doc"
    Public pbTemplateFileName As String = PbstartupPath & "\temp\Template.doc"
    Public pbBlankFileName As String = PbstartupPath & "\temp\Blank.doc"
    Public pbInfoFileName As String = PbstartupPath & "\temp\Info.RTF"
    Public pbFeedbackFileName As String = PbstartupPath & "\temp\feedback.doc"
    Public pbSearchFileName As String = PbstartupPath & "\temp\TempSearch.doc"
    Public pbVoiceFolderName As String = PbstartupPath & "\Voice"


    ''' <summary>
    ''' Absolute drive paths, compiled into the program as constants.
    ''' </summary>
    Public Const PbServerName As String = "D:\Ready for Upload"
    Public Const STR_HttpwwwCompany As String = "http://www.dranorix.example"

    Public Const PbHl7InFolder As String = "E:\Client VPN SHARED\OUTBOUND\NewFiles"

    ''' <summary>
    ''' Declared without As, so it takes String from its literal.
    ''' </summary>
    Public Const PbDragonName = "mt"

    ''' <summary>
    ''' Stays Nothing until assigned. It is separate from PbConnectionString below.
    ''' </summary>
    Public PbMySQLConnectionString As String

    ''' <summary>
    ''' Message texts. Joining literals with vbCrLf (CR LF) or vbTab still gives a compile-time
    ''' constant.
    ''' </summary>
    Public Structure Messages

        Public Const AskDelete = "Are You Sure to Delete This Data? " & vbCrLf & " Warning: Data Will Be Permanently Deleted!"
        ''' <summary>
        ''' Holds the same text as AskDelete.
        ''' </summary>
        Public Const AskWarning = "Are You Sure to Delete This Data? " & vbCrLf & " Warning: Data Will Be Permanently Deleted!"
        Public Const AskSetDefault = "Are You Sure to Set This as Default? "

        Public Const ConETServer = "Connecting to DranoRix Network..."
        Public Const ConServer = "Connecting to Central Server..."
        Public Const conLServer = "Connecting to Local Server..."

        Public Const ErLoginError As String = "Login Error!"
        Public Const ErLogoutError As String = "Logout Error!"
        Public Const ErError As String = "Error:"
        Public Const ErAlreadyrunnning As String = "The application is already running! Changing to the previously opened instance!"

        Public Const FeedBackPending = "You have One or More Feedbacks to Read!!!"
        Public Const ImportantMsg = "Your ID is Blocked! Contact Your Manager or Call help Line!!!"
        ''' <summary>
        ''' The long form carries the synonym list after blank lines; UnEthicalUse below is the
        ''' one-line form.
        ''' </summary>
        Public Const UnEthicalUseMsg = "Your ID is Blocked for UnEthical behaviour!" & vbCrLf & "Contact Your Manager!" & vbCrLf & vbCrLf & "Unethical (synonyms):" & vbCrLf & vbTab & "immoral, amoral, unprincipled, unscrupulous, dishonourable, wrong, dishonest, deceitful, disreputable, unconscionable, fraudulent, dirty, unfair, underhand, devious, slippery, bad, wicked, evil, sinful, iniquitous, corrupt, depraved, villainous, unprofessional, improper, unseemly, unworthy, negligent, shady, crooked,dodgy"
        Public Const UnEthicalUse = "Your ID is Blocked for UnEthical behaviour!"

        Public Const getCustomerDetails = "Retrieving Customer Details ...."
        Public Const getShipDetails = "Retrieving Ship/Vessel Details ...."
        Public Const getVoyageDetails = "Retrieving Voyage/IGM Details ...."
        Public Const getCargoDetails = "Retrieving Cargo Line Details ...."
        Public Const cancelWarning = "Are you Sure to Cancel ?"
        Public Const canceltitle = "WARNING: Data Not saved to the Server!"

        Public Const getDetVoice = "Retrieving Details for Voice Files..."
        Public Const getDetDocument = "Retrieving Details for Document Files..."
        Public Const getDetUser = "Retrieving Details for Users..."
        Public Const RetrDetServer = "Retrieving Details from the Server..."

        Public Const DocNotAvailable = "No Document Available for Transcription now!"
        Public Const DocAlreadyTranscribing = "You Already have One file in Transcribing Status!"
        Public Const DocNotAvailablechk = "No Document Available for Review now! "
        Public Const DocNotOpenMsgChk = "No Document is Opened for Reviewing." & vbCrLf & vbCrLf & "Tip:  Click Open in the File Menu"
        Public Const DocNotOpenMsg = "No Document is Open or Transcribed." & vbCrLf & vbCrLf & "Tip:  Click New or Open in the File Menu"
        Public Const DocNotOpenTitle = "No Document!"
        Public Const DocAutoCloseMsg = "Auto Closing the Word File!" & vbCrLf & vbCrLf & "Tip:" & vbTab & "if you dont want to see this Message, Please Use the Close Word Option in the Edit Menu"
        Public Const DocAutoCloseTitle = "Closing Word!"

        Public Const DocSendCancelMsg = "Sending Canceled by the User (OR) An Error Occured." & vbCrLf & vbCrLf & "Tip:" & vbTab & "Please Send the Document Again!"
        Public Const DocSendCancelTitle = "Sending File Failed!"
        Public Const DocSendSuccessMsg = "Document Sent Successfully."
        Public Const DocSendSuccessTitle = "Document Status:"
        Public Const DocSendFailedMsg = "Document Sending Failed." & vbCrLf & vbCrLf & "Tip:" & vbTab & "Please Send the Document Again!"
        Public Const DocSendFailedTitle = "Document Status:"
        Public Const ChgTemplateFailedMsg = "Template Changing Failed!"
        Public Const ChgTemplateSuccessMsg = "Template Changed Successfully!"
        Public Const ChgTemplateNotPossibleMsg = "Template Change Not Possible Now!"
        Public Const ChgTemplateAvailableUsed = "The Available Template is Already used!"
        Public Const ChgTemplateNotChanged = "Template Not Changed!"
        Public Const ChgTemplateTitle = "Template Change:"

        Public Const VFDownloadFileNotFoundMsg = "Voice File Not Found!"
        Public Const VFDownloadFileNotSavedMsg = "Voice File Not Saved!"
        Public Const VFDownloadErrorMsg = "Error in Downloading the Voice File!"
        Public Const VFDownLoadLocalTitle = "Download Status: Local Server Search!"
        Public Const VFDownLoadTitle = "Download Status:"
        Public Const VFDownLoadFileExists = "Voice File Already Downloaded!"
        Public Const VFDownLoadFailed = "Voice File Download Failed!"
        Public Const VFDownLoadSuccess = "Voice File Downloaded Successfully!"

        Public Const DFDownloadFileNotFoundMsg = "Document File Not Found!"
        Public Const DFDownloadFileNotSavedMsg = "Document File Not Saved!"
        Public Const DFDownloadErrorMsg = "Error in Downloading the Document File!"
        Public Const DFDownLoadFailed = "Document File Download Failed!"
        Public Const DFDownLoadSuccess = "Document File Downloaded Successfully!"

        Public Const FBDownloadFileNotFoundMsg = "FeedBack File Not Found!"
        Public Const FBDownloadFileNotSavedMsg = "FeedBack File Not Saved!"
        Public Const FBDownloadErrorMsg = "Error in Downloading the FeedBack File!"
        Public Const FBDownLoadFailed = "FeedBack File Download Failed!"
        Public Const FBDownLoadSuccess = "FeedBack File Downloaded Successfully!"

        Public Const DSDocumentsuccess = "Document File Downloaded Successfully!"
        Public Const DSDocumentfailed = "Document File Download Failed!"


        Public Const UseIdleCloseMessage = "Send the Reason for Idle!" & vbCrLf & vbCrLf & "Tip: Please Use the Send Button to Exit!"
        Public Const UseLogoutMessage = "The Application Will now be available in system tray! Use the Restore option to Open again!" & vbCrLf & vbCrLf & "Tip: Please Use the Logout option to Exit!"

        Public Const ServerDown = "Server/Connection Failed or Server Not responding." & vbCrLf & vbCrLf & "Tip:" & vbTab & "Please Use Alternate Server (CTRL+F8) or Contact the HelpDesk."
        Public Const ServerDownTitle = "Server/Connection Problem:"

        Public Const FeatureNA4RemoteUsers = "This Feature is Not Available for Remote Users!!!"

        ''' <summary>
        ''' Letters A–E match the lettering of the MTConstants AccuracyAUQA–AccuracyAUQE values. D
        ''' and E state that no line count is given.
        ''' </summary>
        Public Const AudErrorA As String = "A: Informal!"
        Public Const AudErrorB As String = "B: Be more careful!"
        Public Const AudErrorC As String = "C: Read report atleast once before sending!"
        Public Const AudErrorD As String = "D: Not Acceptable! NO LINECOUNT"
        Public Const AudErrorE As String = "E: Blunder! NO LINECOUNT"
        ''' <summary>
        ''' The leading space lets this tag be appended directly after other text.
        ''' </summary>
        Public Const No_SD As String = " [NO_SD]"

        Public Const DNSTitle = "DNS Status:"
        Public Const DNSErrTitle = "DNS Error:"
        Public Version As String

    End Structure

#End Region

#Region "----MT : Public Variables ----"

    '----MT : Public Variables ----

    Public PbConAbort As Boolean

    ''' <summary>
    ''' Module-level state shared by every form. Each variable holds its type's default (0, Nothing,
    ''' False, or the first enum member) until assigned, except where an initialiser is written.
    ''' </summary>
    Public pbPhy_Code As Integer

    Public PbPrintReport As ReportListType
    Public pbReportFormNames As String

    ''' <summary>
    ''' A Guid defaults to Guid.Empty until assigned. It is separate from the String SessionID field
    ''' inside UserData.
    ''' </summary>
    Public pbSessionID As Guid

    Public PbIsRemote As Boolean = False
    Public PbAlternateServer As Boolean = False

    Public pbFileStatus As Short

    ''' <summary>
    ''' A structure held in a module field: PbUserData.UserId = x changes the global directly, while
    ''' Dim u = PbUserData makes a copy whose edits never reach the global. The same holds for
    ''' PbFileData, pbCustData, pbShipData, pbIgmMaster and pbCargoLine.
    ''' </summary>
    Public PbUserData As UserData

    ''' <summary>
    ''' Starts as True, unlike the other Boolean switches here, which start False.
    ''' </summary>
    Public pbUseOfflineData As Boolean = True 'True
    Public PbFileData As FileData

    Public pbCustData As CustData

    Public PbWordversion As Wordversion
    Public pbvf_CompID As Integer

    Public pbSelDocID As Integer
    Public pbGenerateJsonFile As Boolean = False
    Public pbGenerateTestIGM As Boolean = False
    ''' <summary>
    ''' Convert.ToChar(29) yields the ASCII group-separator control character, which is then widened
    ''' to a one-character String.
    ''' </summary>
    Public pbGroupSeperator As String = Convert.ToChar(29)
    Public pbisAppReviewEnabled As Boolean = False

    Public pbShipData As ShipData
    Public pbIgmMaster As IgmMaster
    ''' <summary>
    ''' For a structure, New gives the same all-default value as a plain declaration would.
    ''' </summary>
    Public pbCargoLine As New CargoLine

    Public PbisDNSServer As Boolean = False

#End Region

#Region "----User Preference Variable ----"

    Public PbIsChartering As Boolean = False 'User preference Settings

#End Region

#Region "---- Cargo Public Vairiable----"
    Public PbisClient As Boolean = False 'User preference Settings ----
#End Region

    Public PbMagicWord As String

    Public pbIsDetailMode As Boolean = False

#Region "Public Variables for Different Modules"

    ''' <summary>
    ''' Backing field for PbConnectionString. It holds Nothing until the setter runs.
    ''' </summary>
    Private _pbConnectionString As String
    ''' <summary>
    ''' Get and Set pass the value through unchanged, with no validation, so the property behaves
    ''' like the field while keeping one access point.
    ''' </summary>
    Public Property PbConnectionString() As String
        Get
            Return _pbConnectionString
        End Get
        Set(ByVal value As String)
            _pbConnectionString = value
        End Set
    End Property

    Public pbSelectedValue As String

    ''' <summary>
    ''' A value-type Rectangle, whose position and size are all 0 until assigned.
    ''' </summary>
    Public DispSize As Rectangle

#End Region

    ''' <summary>
    ''' Independent of pbCargoLine: assigning one to the other copies every field, and later edits
    ''' to either do not affect the other.
    ''' </summary>
    Public aCargoLine As CargoLine

    ''' <summary>
    ''' In VB.NET the single As Integer applies to both names, so oTemplateID and nTemplateID are
    ''' both Integer and start at 0.
    ''' </summary>
    Public oTemplateID, nTemplateID As Integer
End Module
