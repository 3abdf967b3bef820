' Holds one document file record: its ID, patient name, file number, a status code and the file
' content. Each property reads and writes its backing field directly, with no checks or
' conversion.
Namespace MTMAN
Public Class FileData
	Private mDocID As Integer
	Private mPatientName As String
	Private mFileNo As String
	Private mFileStatus As Short
	''' <summary>
	''' Typed as Object, so any value can be stored and callers must cast it.
	''' </summary>
	Private mFile As Object
	Public Property DocID() As Integer
		Get
			Return mDocID
		End Get
		Set(ByVal Value As Integer)
			mDocID = Value
		End Set
	End Property
	Public Property PatientName() As String
		Get
			Return mPatientName
		End Get
		Set(ByVal Value As String)
			mPatientName = Value
		End Set
	End Property
	Public Property FileNo() As String
		Get
			Return mFileNo
		End Get
		Set(ByVal Value As String)
			mFileNo = Value
		End Set
	End Property
	Public Property FileStatus() As Short
		Get
			Return mFileStatus
		End Get
		Set(ByVal Value As Short)
			mFileStatus = Value
		End Set
	End Property
	Public Property File() As Object
		Get
			Return mFile
		End Get
		Set(ByVal Value As Object)
			mFile = Value
		End Set
	End Property
End Class
End Namespace
