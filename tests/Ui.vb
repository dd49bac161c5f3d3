Imports System.Collections.Concurrent
Imports System.Diagnostics
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' form work on one thread, as the program does: VB's default form instances
''' (My.Forms) belong to the thread that uses them. While a test runs, a timer answers the
''' program's modal dialogs: message boxes are recorded and closed, file dialogs take SaveAs,
''' colour dialogs Colour.
''' </summary>
Friend Module Ui
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The answer a Yes/No message box gets.</summary>
    Public Reply As DialogResult = DialogResult.Yes
    ''' <summary>The path the next file dialog is given; Nothing cancels it.</summary>
    Public SaveAs As String
    ''' <summary>The colour the next colour dialog is given.</summary>
    Public Colour As Color = Color.White
    ''' <summary>The program's default form instances on the UI thread.</summary>
    Public ReadOnly Property Forms As Global.EvteRio.My.MyProject.MyForms
        Get
            Return Global.EvteRio.My.MyProject.Forms
        End Get
    End Property
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private Sign As Sign
    Private Line As Process

    ''' <summary>Runs job on the UI thread, then disposes every form it left open.</summary>
    Public Sub Run(job As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(AddressOf Pump) With {.IsBackground = True}
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Messages.Clear()
                     Try
                         job()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     For Each f In Application.OpenForms.Cast(Of Form).ToList
                         f.Dispose()
                     Next
                     done.Set()
                 End Sub)
        If Not done.Wait(300000) Then Throw New TimeoutException("UI job")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Pump()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Dim answer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, AddressOf AnswerDialogs
        answer.Start()
        Dim job As Action = Nothing
        Do
            If Work.TryTake(job, 20) Then job() Else Application.DoEvents()
        Loop
    End Sub

    Private Function Field(o As Object, type As Type, name As String) As Object
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                Messages.Add(f.Text & ": " & CStr(Field(f, f.GetType, "msgbox_text")))
                Dim buttons = CType(Field(f, f.GetType, "msgbox_buttons"), MessageBoxButtons)
                f.DialogResult = If(buttons = MessageBoxButtons.YesNo Or buttons = MessageBoxButtons.YesNoCancel, Reply, DialogResult.OK)
            ElseIf f.GetType.Name = "DialogForm" AndAlso f.Visible AndAlso TypeOf Field(f, f.GetType, "owner") Is FileDialog Then
                AnswerFileDialog(CType(Field(f, f.GetType, "owner"), FileDialog), f)
            ElseIf f.GetType.Name = "DialogForm" AndAlso f.Visible AndAlso TypeOf Field(f, f.GetType, "owner") Is ColorDialog Then
                CType(Field(f, f.GetType, "owner"), ColorDialog).Color = Colour
                f.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    ''' <summary>A file dialog takes SaveAs as if typed and confirmed, or is cancelled.</summary>
    Private Sub AnswerFileDialog(dialog As FileDialog, box As Form)
        If SaveAs Is Nothing Then
            box.DialogResult = DialogResult.Cancel
        Else
            Dim t = GetType(FileDialog)
            CType(Field(dialog, t, "fileNameComboBox"), ComboBox).Text = SaveAs
            t.GetMethod("OnClickOpenSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, {Nothing, EventArgs.Empty})
        End If
    End Sub

    ''' <summary>Autodetect in SelectDevice on port, as a user does; returns the window it opened.</summary>
    Public Function Detect(Optional port As String = "COM8") As Form
        Dim f = Forms.SelectDevice
        f.Show()
        f.Autodetect.Checked = True
        f.ComNrBox.Text = port
        f.OK_Button.PerformClick()
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(w) w.Visible And w IsNot f)
    End Function

    ''' <summary>Chooses a device by hand in SelectDevice on port, as a user does, in language if given.</summary>
    Public Sub Choose(pick As Func(Of SelectDevice, RadioButton), port As String, Optional language As String = Nothing)
        Dim f = Forms.SelectDevice
        f.Show()
        f.Autodetect.Checked = False
        If language IsNot Nothing Then GlobalVariables.Sprache = language
        f.ComNrBox.Text = port
        pick(f).Checked = True
        f.OK_Button.PerformClick()
    End Sub

    ''' <summary>
    ''' Puts a new stand-in sign on the line: socat links a pty pair as port (beside the tests,
    ''' where Mono opens a relative port name) and port.sign, whose end the sign serves; with
    ''' no model the line stays silent. socat ends itself after two idle minutes and leaves the
    ''' links, which by then may name a newer line.
    ''' </summary>
    Public Function Connect(port As String, model As String, Optional version As String = "1.00", Optional typ As Integer = 0) As Sign
        If Line IsNot Nothing AndAlso Not Line.HasExited Then Line.Kill() : Line.WaitForExit()
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        For Each name In {port, port & ".sign"}
            File.Delete(Path.Combine(dir, name))
        Next
        Line = Process.Start(New ProcessStartInfo("socat", $"-T 120 pty,rawer,echo=0,link={port},unlink-close=0 pty,rawer,echo=0,link={port}.sign,unlink-close=0") With {.WorkingDirectory = dir, .UseShellExecute = False})
        Dim waited = 0
        While Not File.Exists(Path.Combine(dir, port & ".sign")) And waited < 100
            Thread.Sleep(50) : waited += 1
        End While
        If model Is Nothing Then Return Nothing
        Sign = New Sign(model, version, typ)
        Sign.Attach(Path.Combine(dir, port & ".sign"))
        Return Sign
    End Function

    ''' <summary>
    ''' A new line on port whose sign comes on only after the program's first "n" went unanswered,
    ''' and answers the second; returns the thread that puts it on.
    ''' </summary>
    Public Function ConnectLate(port As String, sign As Sign) As Thread
        Connect(port, Nothing)
        Dim line = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, port & ".sign")
        Dim late As New Thread(Sub()
                                   Using s As New FileStream(line, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
                                       s.ReadByte() : s.ReadByte()
                                       sign.Attach(line)
                                   End Using
                                   sign.Send("N OK" & vbCrLf)
                               End Sub) With {.IsBackground = True}
        late.Start()
        Return late
    End Function
End Module
