' Shared helpers for a Windows Forms front end. They read IDs from list and combo selections, load
' database dates into pickers, and size and place drop-downs from measured text. They also fill a
' DataSet from a stored procedure and validate text boxes against an ErrorProvider. No state is
' kept between calls apart from the constant message suffix, so the methods can be called in any
' order. In most validators the box's Tag supplies the field name, a failure sets error text and a
' success clears it.
Imports System.Data.SqlClient

Imports System.Drawing
Namespace MTMAN
Public Class ClsData
	''' <summary>
	''' Appended to the field name taken from a box's Tag, giving for example "Field is Empty!" for
	''' an untagged box.
	''' </summary>
	Const ErEmptyMessage As String = " is Empty!"
	''' <summary>
	''' Falls back to the current time when the value is DBNull, is not date-like or fails to
	''' convert, so every path yields a usable Date.
	''' </summary>
	Public Shared Function ChkDate(ByVal data As Object) As Date
		Try
			ChkDate = Date.Now
			If Not IsDBNull(data) Then
				If IsDate(data) Then
					ChkDate = Convert.ToDateTime(data)
				End If
			End If
		Catch
			ChkDate = Date.Now
		End Try
		Return ChkDate
	End Function
	''' <summary>
	''' DBNull or a conversion error disables the picker and gives False. A non-null value that is
	''' not a date reaches the end with no Return, so the result is False and the picker's Enabled
	''' and Value stay as they were.
	''' </summary>
	Public Shared Function ChkDate(ByVal data As Object, ByVal dp As DateTimePicker) As Boolean
		Try

			If IsDBNull(data) Then
				dp.Enabled = False
				Return False
			Else
				If IsDate(data) Then
					dp.Enabled = True
					dp.Value = Convert.ToDateTime(data)
					Return True
				End If
			End If
		Catch

			dp.Enabled = False
			Return False
		End Try

	End Function

	Public Shared Function SelCodeFromList(ByVal Lst As ListBox) As Integer


		' Zero stands for no usable selection: it is kept when nothing is selected and replaces
		' any ID of zero or below.
		Dim CodeID As Integer = 0
		Try
			If Lst.SelectedIndex <> -1 Then
				CodeID = CType(Lst.SelectedItem, ListItem).ID
				If CodeID <= 0 Then
					CodeID = 0
				End If
			End If
			Return CodeID
		Catch
			' Any failure, such as a selected item that is not a ListItem, surfaces as this one
			' generic message.
			Throw New Exception("SelCodeFromListException")
		End Try


	End Function
	''' <summary>
	''' Same rules as the ListBox overload, reading a combo box's selection.
	''' </summary>
	Public Shared Function SelCodeFromList(ByVal Lst As ComboBox) As Integer
		Dim CodeID As Integer = 0
		Try
			If Lst.SelectedIndex <> -1 Then
				CodeID = CType(Lst.SelectedItem, ListItem).ID
				If CodeID <= 0 Then
					CodeID = 0
				End If
			End If

			Return CodeID
		Catch
			Throw New Exception("SelCodeFromListException")
		End Try


	End Function
	''' <summary>
	''' Returns the ListString ID of the selection, or an empty string when nothing is selected;
	''' unlike the integer version the ID is passed through unchanged.
	''' </summary>
	Public Shared Function SelStrCodeFromList(ByVal Lst As ComboBox) As String
		Dim CodeID As String = String.Empty
		Try
			If Lst.SelectedIndex <> -1 Then
				CodeID = CType(Lst.SelectedItem, ListString).ID

			End If
			Return CodeID
		Catch
			Throw New Exception("SelCodeFromListException")
		End Try


	End Function
	Public Shared Function SelStrCodeFromList(ByVal Lst As ListBox) As String


		Dim CodeID As String = String.Empty
		Try
			If Lst.SelectedIndex <> -1 Then
				CodeID = CType(Lst.SelectedItem, ListString).ID

			End If
			Return CodeID
		Catch
			Throw New Exception("SelCodeFromListException")
		End Try


	End Function


	''' <summary>
	''' Works as a running maximum: each call measures one text in the given font and returns the
	''' larger of that width and maxwidth, so calling it over every item yields the widest. For
	''' example, maxwidth 120 and a text measuring 150 pixels gives 150.
	''' </summary>
	Public Shared Function getTextWidth(ByVal objText As String, ByVal maxwidth As Integer, ByVal objfont As Font) As Integer

		Dim currentWidth As Integer = TextRenderer.MeasureText(objText.ToString, objfont).Width
		If currentWidth > maxwidth Then
			maxwidth = currentWidth
		End If
		Return maxwidth
	End Function
	''' <summary>
	''' Same running maximum, measuring the item's Value as text.
	''' </summary>
	Public Shared Function getTextWidth(ByVal objText As ListItem, ByVal maxwidth As Integer, ByVal objfont As Font) As Integer

		Dim currentWidth As Integer = TextRenderer.MeasureText(objText.Value.ToString, objfont).Width
		If currentWidth > maxwidth Then
			maxwidth = currentWidth
		End If
		Return maxwidth
	End Function
	Public Shared Function getTextWidth(ByVal objText As ListString, ByVal maxwidth As Integer, ByVal objfont As Font) As Integer

		Dim currentWidth As Integer = TextRenderer.MeasureText(objText.Value.ToString, objfont).Width
		If currentWidth > maxwidth Then
			maxwidth = currentWidth
		End If
		Return maxwidth
	End Function

	''' <summary>
	''' Returns 2 × posX − DropDownWidth. For example, posX 300 and a 200-pixel drop-down give 300 −
	''' (200 − 300) = 400, while posX 100 with the same width gives 0.
	''' </summary>
	Public Shared Function getWindowPosX(ByVal objCbo As ComboBox, ByVal posX As Integer) As Integer

		Dim DropDownWidth As Integer = objCbo.DropDownWidth
		posX = posX - (DropDownWidth - posX)


		Return posX
	End Function
	''' <summary>
	''' Same calculation using the list box's own Width.
	''' </summary>
	Public Shared Function getWindowPosX(ByVal objCbo As ListBox, ByVal posX As Integer) As Integer

		Dim DropDownWidth As Integer = objCbo.Width
		posX = posX - (DropDownWidth - posX)


		Return posX
	End Function

	''' <summary>
	''' Gives the vertical scroll bar width only when the combo holds more items than
	''' MaxDropDownItems shows at once, otherwise 0.
	''' </summary>
	Public Shared Function GetScrollBarWidth(ByVal cboobject As ComboBox) As Integer
		Try
			Return CInt(IIf((cboobject.Items.Count > cboobject.MaxDropDownItems), SystemInformation.VerticalScrollBarWidth, 0))
		Catch ex As Exception
			Return 0
		End Try

	End Function
	Public Shared Function GetTempDocDataSet(connection As String, spName As String, DocID As Integer) As DataSet
		Dim SqlConnectionObj As SqlConnection = New SqlConnection(connection)
		Dim da As SqlDataAdapter = New SqlDataAdapter()
		Dim dcEmp As DataTable = New DataTable()
		Dim ds As DataSet = New DataSet()
		Dim cmdGetEmp As SqlCommand = New SqlCommand()
		cmdGetEmp.CommandText = spName
		cmdGetEmp.CommandType = CommandType.StoredProcedure
		cmdGetEmp.Parameters.Add("@DocID", SqlDbType.Int).Value = DocID
		cmdGetEmp.Connection = SqlConnectionObj
		da.SelectCommand = cmdGetEmp
		Try

			da.Fill(ds)
			Return ds

		Catch ex As Exception

			Throw New Exception(ex.Message, ex)

		Finally

			If cmdGetEmp IsNot Nothing Then
				cmdGetEmp.Dispose()
				cmdGetEmp = Nothing
			End If
			If da IsNot Nothing Then
				da.Dispose()
				da = Nothing
			End If
			If SqlConnectionObj IsNot Nothing Then
				If SqlConnectionObj.State = ConnectionState.Open Then
					SqlConnectionObj.Close()

				End If
				SqlConnectionObj = Nothing
			End If

		End Try

	End Function
	Public Shared Function GetTempDocDataSet(connection As String, spName As String, DocID As Integer, tempID As Integer) As DataSet
		Dim SqlConnectionObj As SqlConnection = New SqlConnection(connection)
		Dim da As SqlDataAdapter = New SqlDataAdapter()
		Dim dcEmp As DataTable = New DataTable()
		Dim ds As DataSet = New DataSet()
		Dim cmdGetEmp As SqlCommand = New SqlCommand()
		cmdGetEmp.CommandText = spName
		cmdGetEmp.CommandType = CommandType.StoredProcedure
		cmdGetEmp.Parameters.Add("@DocID", SqlDbType.Int).Value = DocID
		cmdGetEmp.Parameters.Add("@tempID", SqlDbType.Int).Value = tempID
		cmdGetEmp.Connection = SqlConnectionObj
		da.SelectCommand = cmdGetEmp
		Try

			da.Fill(ds)
			Return ds

		Catch ex As Exception

			Throw New Exception(ex.Message, ex)

		Finally

			If cmdGetEmp IsNot Nothing Then
				cmdGetEmp.Dispose()
				cmdGetEmp = Nothing
			End If
			If da IsNot Nothing Then
				da.Dispose()
				da = Nothing
			End If
			If SqlConnectionObj IsNot Nothing Then
				If SqlConnectionObj.State = ConnectionState.Open Then
					SqlConnectionObj.Close()

				End If
				SqlConnectionObj = Nothing
			End If

		End Try

	End Function
	Public Shared Function GetTempDocDataSet(connection As String, spName As String, DocID As Integer, tempID As Integer, Mode As String) As DataSet
		Dim SqlConnectionObj As SqlConnection = New SqlConnection(connection)
		Dim da As SqlDataAdapter = New SqlDataAdapter()
		Dim dcEmp As DataTable = New DataTable()
		Dim ds As DataSet = New DataSet()
		Dim cmdGetEmp As SqlCommand = New SqlCommand()
		cmdGetEmp.CommandText = spName
		cmdGetEmp.CommandType = CommandType.StoredProcedure
		cmdGetEmp.Parameters.Add("@DocID", SqlDbType.Int).Value = DocID
		If Mode = "FeedBack" Then
			cmdGetEmp.Parameters.Add("@tempID", SqlDbType.Int).Value = tempID
		ElseIf Mode = "DocumentFile" Then
			cmdGetEmp.Parameters.Add("@DocMode", SqlDbType.Int).Value = tempID
		End If
		cmdGetEmp.Connection = SqlConnectionObj
		da.SelectCommand = cmdGetEmp
		Try

			da.Fill(ds)
			Return ds

		Catch ex As Exception

			' Here only the message is carried over; the original exception is not attached.
			Throw New Exception(ex.Message)

		Finally

			If cmdGetEmp IsNot Nothing Then
				cmdGetEmp.Dispose()
				cmdGetEmp = Nothing
			End If
			If da IsNot Nothing Then
				da.Dispose()
				da = Nothing
			End If
			If SqlConnectionObj IsNot Nothing Then
				If SqlConnectionObj.State = ConnectionState.Open Then
					SqlConnectionObj.Close()

				End If
				SqlConnectionObj = Nothing
			End If

		End Try

	End Function

#Region "Validation Checks"

	''' <summary>
	''' Returns False for an empty box and sets the error text; success clears it. An untagged box
	''' compares equal to "" and is shown as "Field".
	''' </summary>
	Public Shared Function IsValidName(ByVal txt As TextBox, ByVal ErrProvider As ErrorProvider) As Boolean
		Try
			Dim FldName As String
			If txt.Tag = "" Then
				FldName = "Field"
			Else
				FldName = CStr(txt.Tag)
			End If
			If txt.TextLength = 0 Then
				ErrProvider.SetError(txt, FldName & ErEmptyMessage)
				Return False
			End If
			ErrProvider.SetError(txt, "")
			Return True
		Catch
			Return False
		End Try
	End Function

	''' <summary>
	''' Emptiness is checked before length, so an empty box gets the empty message rather than the
	''' length one, and either failure selects the text. With ReqLen 3, "ab" fails with the
	''' at-least-3 message and "abc" passes.
	''' </summary>
	Public Shared Function IsValidName(ByVal txt As TextBox, ByVal ErrProvider As ErrorProvider, ByVal ReqLen As Short) As Boolean
		Try
			Dim FldName As String
			If txt.Tag = "" Then
				FldName = "Field"
			Else
				FldName = CStr(txt.Tag)
			End If
			If txt.TextLength = 0 Then
				ErrProvider.SetError(txt, FldName & ErEmptyMessage)
				txt.SelectAll()
				Return False
			End If
			If txt.TextLength < ReqLen Then
				ErrProvider.SetError(txt, FldName & " Should be at least " & ReqLen.ToString & " Characters")
				txt.SelectAll()
				Return False
			Else
				ErrProvider.SetError(txt, "")
				Return True
			End If

		Catch
			Return False
		End Try
	End Function

	''' <summary>
	''' An empty box fails IsNumeric too, so the number message replaces the empty message. The
	''' result is False for empty or non-numeric text; success clears any earlier error.
	''' </summary>
	Public Shared Function IsValidNumber(ByVal txt As TextBox, ByVal ErrProvider As ErrorProvider) As Boolean
		Try
			Dim FldName As String
			If txt.Tag = "" Then
				FldName = "Field"
			Else
				FldName = CStr(txt.Tag)
			End If
			If txt.TextLength = 0 Then
				ErrProvider.SetError(txt, FldName & ErEmptyMessage)
			End If
			If (Not IsNumeric(txt.Text) = True) Then
				ErrProvider.SetError(txt, FldName & " Should be a Valid Number")
				Return False
			End If
			ErrProvider.SetError(txt, "")
			Return True
		Catch
			Return False
		End Try
	End Function
	''' <summary>
	''' Checks empty, then numeric, then maximum length, stopping at the first failure with the text
	''' selected. ReqLen is an upper bound here: with ReqLen 4, "123" passes and "12345" fails.
	''' Length counts every character, so "-1.5" is 4 long.
	''' </summary>
	Public Shared Function IsValidNumber(ByVal txt As TextBox, ByVal ErrProvider As ErrorProvider, ByVal ReqLen As Short) As Boolean
		Try
			Dim FldName As String
			If txt.Tag = "" Then
				FldName = "Field"
			Else
				FldName = CStr(txt.Tag)
			End If
			If txt.TextLength = 0 Then
				ErrProvider.SetError(txt, FldName & ErEmptyMessage)
				txt.SelectAll()
				Return False
			End If
			If Not IsNumeric(txt.Text) Then
				ErrProvider.SetError(txt, FldName & " Should be a valid Number")
				txt.SelectAll()
				Return False
			End If
			If txt.TextLength > ReqLen Then
				ErrProvider.SetError(txt, FldName & " Should be Max " & ReqLen.ToString & " Characters")
				txt.SelectAll()
				Return False
			Else
				ErrProvider.SetError(txt, "")
				Return True
			End If

		Catch
			Return False
		End Try
	End Function
	''' <summary>
	''' Bad input is reported by throwing. The result is True when no exception is thrown.
	''' Nothing is checked unless ReqField is True.
	''' </summary>
	Public Shared Function IsValidEmail(ByVal txt As TextBox, Optional ByVal ReqField As Boolean = False) As Boolean
		Dim FldName As String
		If txt.Tag = "" Then
			FldName = "Field"
		Else
			FldName = CStr(txt.Tag)
		End If
		If ReqField = True Then
			If txt.TextLength = 0 Then
				Throw New Exception(FldName & ErEmptyMessage)
			End If
			' The format check only needs a "." and an "@" anywhere, in any order: "a@b" fails for
			' lack of a dot, while ".@" passes.
			If txt.Text.IndexOf(".") = -1 Or txt.Text.IndexOf("@") = -1 Then
				Throw New Exception("E-mail address must be in a valid e-mail address format." & ControlChars.Cr & "For example 'info@company.example'")
			End If
		End If
		Return True
	End Function

#End Region

End Class
End Namespace
