Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Windows.Forms

' One UI thread serves every test, so the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' UI work on one thread with a message loop, answers the modal windows the
''' program opens, and starts the gateway stand-in that the program talks to.
''' </summary>
Public Module Ui
    Private frmHost As Form
    Private exUnhandled As Exception
    Private ReadOnly lMainWindows As New List(Of frmMain)
    Private gwStandIn As SmsGateway.Gateway

    ''' <summary>The gateway stand-in, started once on a free loopback port, with URL_SMS pointing at it.</summary>
    Public ReadOnly Property Gateway As SmsGateway.Gateway
        Get
            If gwStandIn Is Nothing Then
                Dim tcpFree As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
                tcpFree.Start()
                Dim iPort As Integer = CType(tcpFree.LocalEndpoint, Net.IPEndPoint).Port
                tcpFree.Stop()
                gwStandIn = New SmsGateway.Gateway(iPort)
                gwStandIn.Start()
                Global.TorsaNix.My.MySettings.Default("URL_SMS") = "http://127.0.0.1:" & iPort & "/"
            End If
            Return gwStandIn
        End Get
    End Property

    ''' <summary>
    ''' Logs in the user (an account of the stand-in with password "clave") through frmLogin's
    ''' auto-connect (or, without it, through the login window the test answers) and opens frmMain,
    ''' as the program starts. Call it inside Run.
    ''' </summary>
    Public Function OpenMain(ByVal strUser As String, Optional ByVal iCredit As Integer = 100, Optional ByVal strPassword As String = "clave", Optional ByVal bAutoConnect As Boolean = True) As frmMain
        Gateway.AddAccount(strUser, "clave", iCredit, "Tienda")
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(Utils.k_Registry, False)
        Utils.UpdateLoginRegistry(strUser, strPassword, bAutoConnect, "Castellano", False, False)
        Dim frm As New frmMain
        lMainWindows.Add(frm)
        frm.Show()
        Return frm
    End Function

    ''' <summary>Disposes the main windows a test opened, with their tooltips, whose timers outlive them.</summary>
    Private Sub CloseMainWindows()
        For Each frm As frmMain In lMainWindows
            Dim frmToolTip As Form = CType(Field(frm, "tooltip"), Form)
            If frmToolTip IsNot Nothing Then frmToolTip.Dispose()
            frm.Dispose()
        Next
        lMainWindows.Clear()
    End Sub

    ''' <summary>Runs the action on the UI thread and brings back its exception.</summary>
    Public Sub Run(ByVal action As Action)
        SyncLock GetType(Ui)
            If frmHost Is Nothing Then
                ' As My.Application does for the program: the thread's user is the system's user.
                AppDomain.CurrentDomain.SetPrincipalPolicy(Security.Principal.PrincipalPolicy.WindowsPrincipal)
                Dim evReady As New Threading.ManualResetEvent(False)
                Dim thUi As New Threading.Thread(Sub()
                                                     Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
                                                     Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("es")
                                                     frmHost = New Form
                                                     frmHost.CreateControl()
                                                     Dim h As IntPtr = frmHost.Handle
                                                     ' An exception in an event fails the test instead of opening Mono's error window.
                                                     AddHandler Application.ThreadException, Sub(o, e) exUnhandled = e.Exception
                                                     evReady.Set()
                                                     Application.Run()
                                                 End Sub) With {.IsBackground = True}
                thUi.SetApartmentState(Threading.ApartmentState.STA)
                thUi.Start()
                evReady.WaitOne()
            End If
        End SyncLock
        Dim exRaised As Exception = Nothing
        Dim arRun As IAsyncResult = frmHost.BeginInvoke(New MethodInvoker(Sub()
                                                                              Try
                                                                                  action()
                                                                              Catch ex As Exception
                                                                                  exRaised = ex
                                                                              Finally
                                                                                  CloseMainWindows()
                                                                              End Try
                                                                              If exRaised Is Nothing Then exRaised = exUnhandled
                                                                              exUnhandled = Nothing
                                                                          End Sub))
        ' A window nobody answers would hold every later test: the test fails instead.
        If Not arRun.AsyncWaitHandle.WaitOne(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("The UI thread did not finish in 2 minutes.")
        If exRaised IsNot Nothing Then ExceptionDispatchInfo.Capture(exRaised).Throw()
    End Sub

    ''' <summary>
    ''' While the returned list lives, every modal window that opens is handed to answer; message boxes
    ''' get their text added to the list and are closed with the result answer gives (Nothing: OK).
    ''' </summary>
    Public Function AnswerDialogs(Optional ByVal answer As Func(Of Form, DialogResult) = Nothing) As DialogLog
        Return New DialogLog(answer)
    End Function

    Public Class DialogLog
        Inherits List(Of String)
        Implements IDisposable
        Private WithEvents tmPoll As New Timer With {.Interval = 30}
        Private ReadOnly fnAnswer As Func(Of Form, DialogResult)

        Friend Sub New(ByVal answer As Func(Of Form, DialogResult))
            fnAnswer = answer
            tmPoll.Start()
        End Sub

        Private Sub tmPoll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmPoll.Tick
            For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not frm.Modal OrElse Not frm.Visible Then Continue For
                Dim fiText As FieldInfo = frm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If fiText IsNot Nothing Then Add(CStr(fiText.GetValue(frm)))
                Dim drAnswer As DialogResult = If(fnAnswer Is Nothing, DialogResult.None, fnAnswer(frm))
                If drAnswer = DialogResult.None AndAlso fiText IsNot Nothing Then drAnswer = DialogResult.OK
                If drAnswer <> DialogResult.None Then frm.DialogResult = drAnswer
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            tmPoll.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Answers a file dialog (under Mono a modal form of its own) as a user does: the file name and, if
    ''' given, the type (from 1) go into its boxes and its Open/Save button is pressed. Give back what
    ''' it returns (None) from the answer of AnswerDialogs; other windows are left as they are.
    ''' </summary>
    Public Function AnswerFileDialog(ByVal frm As Form, ByVal strFile As String, Optional ByVal iType As Integer = 0) As DialogResult
        Dim fd As FileDialog = TryCast(frm.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(frm), FileDialog)
        If fd Is Nothing Then Return DialogResult.None
        Dim fnBox = Function(strName As String) GetType(FileDialog).GetField(strName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fd)
        If iType > 0 Then CType(fnBox("fileTypeComboBox"), ComboBox).SelectedIndex = iType - 1
        ' It may show the desktop folder, which a user's home has and the tests' home lacks: it refuses
        ' a name while the folder it shows is gone.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        CType(fnBox("fileNameComboBox"), ComboBox).Text = strFile
        CType(fnBox("openSaveButton"), Button).PerformClick()
        Return DialogResult.None
    End Function

    ''' <summary>Raises a control's event as a user's action does (Click, DoubleClick, MouseDoubleClick ...).</summary>
    Public Sub Raise(ByVal ctrl As Object, ByVal strEvent As String, Optional ByVal e As EventArgs = Nothing)
        Dim miOn As MethodInfo = ctrl.GetType.GetMethod("On" & strEvent, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        miOn.Invoke(ctrl, New Object() {If(e, If(strEvent.StartsWith("Mouse"), New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0), EventArgs.Empty))})
    End Sub

    ''' <summary>Reads a private field of the program, as the program keeps it.</summary>
    Public Function Field(ByVal o As Object, ByVal strName As String) As Object
        Return o.GetType.GetField(strName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>Lets the message loop work until the condition holds or the seconds run out.</summary>
    Public Function WaitFor(ByVal bCondition As Func(Of Boolean), Optional ByVal iSeconds As Integer = 20) As Boolean
        Dim dEnd As Date = Now.AddSeconds(iSeconds)
        Do Until bCondition()
            If Now > dEnd Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

End Module
