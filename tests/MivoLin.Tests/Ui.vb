''' <summary>
''' Runs the program's forms on one UI thread of their own, in a data folder of the tests' own, and
''' answers the modal dialogs that the program shows on the way.
''' </summary>
Public NotInheritable Class Ui
    Public Shared ReadOnly DataDir As String = Path.Combine(Path.GetTempPath(), "mivolin-tests-" & Guid.NewGuid().ToString("N"))
    Private Shared host As Form
    Private Shared answerer As Timer
    Private Shared ReadOnly answers As New Queue(Of String)
    Private Shared ReadOnly answered As New HashSet(Of Form)
    ''' <summary>Name and title of every modal dialog seen, in order.</summary>
    Public Shared ReadOnly Dialogs As New List(Of String)

    ''' <summary>Starts the UI thread once; not from a Shared Sub New, which the thread would wait on.</summary>
    Private Shared Sub StartThread()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", DataDir)
        Dim ready As New Threading.ManualResetEvent(False)
        Dim t As New Threading.Thread(
            Sub()
                ' An error in one of the program's event handlers is recorded, as a dialog the test
                ' did not expect, and the thread goes on.
                AddHandler Application.ThreadException, Sub(s, e) Dialogs.Add("Exception: " & e.Exception.ToString())
                host = New Form()
                Dim handle = host.Handle
                answerer = New Timer With {.Interval = 50}
                AddHandler answerer.Tick, AddressOf AnswerDialogs
                answerer.Start()
                ready.Set()
                Application.Run()
            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Public Shared Function Run(Of T)(ByVal f As Func(Of T)) As T
        If host Is Nothing Then StartThread()
        Dim result As T
        Dim err As Exception = Nothing
        Dim pending = host.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    result = f()
                Catch ex As Exception
                    err = ex
                End Try
            End Sub))
        ' A dialog that nothing answers would hold the thread: fail instead of waiting for ever.
        If Not pending.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException(String.Join("; ", Dialogs))
        If err IsNot Nothing Then Throw New InvalidOperationException(err.ToString(), err)
        Return result
    End Function

    Public Shared Sub Run(ByVal a As Action)
        Run(Function()
                a()
                Return True
            End Function)
    End Sub

    ''' <summary>Queues the captions of the buttons to press on the next modal dialogs.</summary>
    Public Shared Sub Answer(ByVal ParamArray captions() As String)
        SyncLock answers
            For Each c In captions
                answers.Enqueue(c)
            Next
        End SyncLock
    End Sub

    ''' <summary>The dialogs seen since the last call, and no answer left unused.</summary>
    Public Shared Function TakeDialogs() As List(Of String)
        Dim seen = Run(Function()
                           Application.DoEvents()
                           Dim l = Dialogs.ToList()
                           Dialogs.Clear()
                           Return l
                       End Function)
        SyncLock answers
            Assert.Empty(answers)
        End SyncLock
        Return seen
    End Function

    Private Shared Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' A form whose handle a child made early may be missing from OpenForms under Mono, so the
        ' program's own default forms are looked at too.
        Dim forms = Global.MivoLin.My.MyProject.Forms
        Dim defaults = forms.GetType().GetFields().Select(Function(fi) TryCast(fi.GetValue(forms), Form)).Where(Function(x) x IsNot Nothing AndAlso Not x.IsDisposed)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Union(defaults).ToList()
            If f.Modal AndAlso f.Visible AndAlso answered.Add(f) Then
                ' Shown again before a tick saw it hidden, it must be answered again.
                AddHandler f.VisibleChanged, AddressOf Hidden
                Dim caption As String = Nothing
                SyncLock answers
                    If answers.Count > 0 Then caption = answers.Dequeue()
                End SyncLock
                ' A MsgBox under Mono keeps its text and buttons in fields of its own.
                Dim boxText = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim boxButtons = f.GetType().GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dialogs.Add(If(boxText Is Nothing, f.Name & ": " & f.Text, "MsgBox: " & CStr(boxText.GetValue(f))))
                ' A file dialog is answered with a path, typed in its file name box and opened.
                Dim nameBox = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                If nameBox IsNot Nothing AndAlso caption IsNot Nothing AndAlso Path.IsPathRooted(caption) Then
                    nameBox.Text = caption
                    caption = "Open"
                End If
                Dim all = If(boxButtons Is Nothing, Buttons(f), CType(boxButtons.GetValue(f), Button()).Where(Function(b) b IsNot Nothing))
                Dim button = all.FirstOrDefault(Function(b) b.Text.Replace("&", "") = caption)
                If button IsNot Nothing Then
                    button.PerformClick()
                Else
                    Dialogs.Add("unanswered")
                    If all.Any() Then all.Last().PerformClick() Else f.Close()
                End If
            End If
        Next
    End Sub

    Private Shared Sub Hidden(ByVal sender As Object, ByVal e As EventArgs)
        Dim f = DirectCast(sender, Form)
        If Not f.Visible Then
            answered.Remove(f)
            RemoveHandler f.VisibleChanged, AddressOf Hidden
        End If
    End Sub

    Private Shared Function Buttons(ByVal c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button)().Concat(c.Controls.Cast(Of Control)().SelectMany(Function(x) Buttons(x)))
    End Function

    ''' <summary>The program's data file.</summary>
    Public Shared ReadOnly Property DataFile As String
        Get
            Return Path.Combine(DataDir, "MivoLin", "APLdata.aplx")
        End Get
    End Property

    ''' <summary>
    ''' Closes the program's windows as at exit, then starts the main window again as the program
    ''' does, behind its registration check; the dialogs of the start are answered with the captions
    ''' given. Fresh data starts on an empty data folder.
    ''' </summary>
    Public Shared Function Start(ByVal freshData As Boolean, ByVal ParamArray captions() As String) As PressureForm
        Run(Sub()
                Dim forms = Global.MivoLin.My.MyProject.Forms
                If forms.m_PressureForm IsNot Nothing Then forms.m_PressureForm.Close()
                For Each fi In forms.GetType().GetFields().Where(Function(x) x.Name.StartsWith("m_"))
                    Dim f = TryCast(fi.GetValue(forms), Form)
                    If f IsNot Nothing Then f.Dispose()
                    fi.SetValue(forms, Nothing)
                Next
            End Sub)
        If freshData AndAlso Directory.Exists(DataDir) Then Directory.Delete(DataDir, True)
        Dialogs.Clear()
        Answer(captions)
        Return Run(Function()
                       Dim f = Global.MivoLin.My.MyProject.Forms.PressureForm
                       f.Show()
                       Application.DoEvents()
                       Return f
                   End Function)
    End Function

    ''' <summary>A fresh data folder, the trial taken, and the demo testers loaded.</summary>
    Public Shared Function Demo() As PressureForm
        Dim f = Start(True, "Register Later", "OK")
        Run(Sub() f.LoadDemoToolStripMenuItem.PerformClick())
        Assert.Equal({"prodRegistration: Product Registration", "firstUseFrm: Welcome"}, TakeDialogs())
        Return f
    End Function

    ''' <summary>A click on a control that has no PerformClick, such as a picture.</summary>
    Public Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>The default instances of the program's forms, as its own code reaches them.</summary>
    Friend Shared ReadOnly Property Forms As Global.MivoLin.My.MyProject.MyForms
        Get
            Return Global.MivoLin.My.MyProject.Forms
        End Get
    End Property

End Class
