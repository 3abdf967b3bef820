Imports System.Collections.Concurrent
Imports System.Data.SqlClient
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test bodies on one UI thread, as the program runs its forms. Every message box the program
''' raises there is closed (answered with Answer) and its text kept in Shown.
''' </summary>
Public Module Ui
    ''' <summary>
    ''' Test bodies queue here, and the UI thread takes them one at a time.
    ''' </summary>
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Public ReadOnly Shown As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK

    Public Sub Run(ByVal body As Action)
        ' The thread starts on the first Run and serves every later test, so tests must not run in
        ' parallel, as the assembly attribute sets.
        If UiThread Is Nothing Then
            ' As the program's App.config does: Mono keeps finished SOAP connections counted.
            Net.ServicePointManager.DefaultConnectionLimit = 64
            ' As the program's start does (My/Application.Designer.vb).
            WindowsFormsSynchronizationContext.AutoInstall = False
            UiThread = New Thread(AddressOf RunLoop)
            ' Windows Forms needs a single-threaded apartment. As a background thread, this one
            ' does not keep the test process alive.
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
        End If
        Dim err As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             ' The exception is captured on the UI thread and rethrown on the test
                             ' thread with its original stack.
                             err = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             ' Forms are disposed even when the body fails, so none are left for
                             ' the next test.
                             CloseAll()
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If err IsNot Nothing Then err.Throw()
    End Sub

    Private Sub RunLoop()
        ' A Windows Forms timer ticks only while this thread pumps messages: in Pump, in DoEvents
        ' and in a message box's modal loop. Boxes are therefore closed while the code that raised
        ' them is still waiting.
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler closer.Tick, AddressOf CloseMessageBoxes
        closer.Start()
        ' Blocks until work arrives and never ends.
        For Each a In Work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    Private Sub CloseMessageBoxes(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' The box is recognised by its type name and its text read from a non-public field, so
            ' this depends on internals of the Windows Forms implementation in use.
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Shown.Add(CStr(text.GetValue(f)))
                ' Setting DialogResult closes the modal box and hands Answer back to the code that
                ' showed it.
                f.DialogResult = Answer
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the action and returns the texts of the message boxes it raised.
    ''' </summary>
    Public Function Messages(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        Shown.Clear()
        Answer = reply
        Try
            action()
            ' Pumping after the action lets boxes raised by messages it queued be closed and
            ' recorded too.
            Pump()
        Finally
            Answer = DialogResult.OK
        End Try
        Return Shown.ToList()
    End Function

    Public Sub Pump(Optional ByVal times As Integer = 5)
        For i = 1 To times
            ' Five passes of DoEvents with 20 ms pauses, about 100 ms, give the 50 ms closer timer
            ' time to tick.
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Pump()
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function

    Public Sub CloseAll()
        ' The list is copied first because disposing a form removes it from OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Pump()
    End Sub
End Module

''' <summary>
''' The database as the program reaches it: through the SQL Server stand-in with a seed user's login.
''' </summary>
Public Module Db
    Public Sub SignIn(ByVal user As String, ByVal password As String)
        ' The connection string carries the given user's credentials, so the program's own queries
        ' run under that login.
        PbConnectionString = "SERVER=127.0.0.1,1433;DataBase=MTMAIN34;persist security info=true;User ID=" & user &
            ";Password=" & password & ";packet size=4096;Connect Timeout=30"
        ' Loads the user's row into PbUserData, so forms that read the current user see this one.
        Using rd = Table("SELECT mtuser_id, mtcategory, fullname, default_id FROM mtuser WHERE mtusername = @p0", user).CreateDataReader()
            rd.Read()
            PbUserData.UserId = rd("mtuser_id")
            PbUserData.Category = rd("mtcategory")
            PbUserData.FullName = rd("fullname")
            PbUserData.DefaultAgentPortID = rd("default_id")
        End Using
        PbUserData.UserName = user
        PbUserData.Password = password
    End Sub

    Public Function Table(ByVal sql As String, ParamArray args() As Object) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, PbConnectionString)
            For i = 0 To args.Length - 1
                ' Arguments bind in order as @p0, @p1 and so on, and AddWithValue takes each SQL
                ' type from the .NET value.
                da.SelectCommand.Parameters.AddWithValue("@p" & i, args(i))
            Next
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Function Scalar(ByVal sql As String, ParamArray args() As Object) As Object
        Dim dt = Table(sql, args)
        ' Returns the first column of the first row, or Nothing when no row comes back.
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ''' <summary>A short unique suffix for test data.</summary>
    Public Function Unique() As String
        ' Gives up to eight digits from the clock ticks; for example, ticks ending in …0123456789
        ' give "23456789". Leading zeros drop, so the length varies.
        Return (DateTime.Now.Ticks Mod 100000000).ToString
    End Function
End Module
