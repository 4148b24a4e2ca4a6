' Ui: drives NEA01's WinForms screens from xunit tests under Mono (test helper, not program code).
'
' Usage (see the NEA01 tests for whole examples):
'   Ui.Run(Sub()                                  ' runs on the one UI thread of the test run
'              Ui.Answer(DialogResult.No)         ' answer to the next message box (queue; default: No,
'                                                 '   else Cancel, else OK: never the answer that goes on)
'              Ui.OnShown("NEAG00", Sub(f)        ' called once when a form of that Name is shown,
'                                       ...       '   inside its ShowDialog loop; close it there
'                                       f.Close()
'                                   End Sub)
'              Ui.Click(Nea.Form("NEAG99"), "cmdOk")     ' PerformClick on a control found by Name
'          End Sub)
'   Assert.Equal("ユーザＩＤが正しくありません。もう一度入力してください。", Ui.Messages(0).Text)
' - Ui.Messages lists every message box shown during the last Run (Caption, Text), in order.
' - A Run fails with the messages and open forms named when it takes longer than its timeout
'   (a form left open with no handler, a message box that is not a MessageBoxForm...); the forms are then
'   hidden and message boxes answered until the action returns, so that later tests can run.
' - Ui.Keys(c, p, "K 0 alt+g") clicks control c at p and types real keys (xdotool) on a shown form; they are
'   handled after the handler returns.
' - Ui.Value(obj, "name") / Ui.SetValue(obj, "name", v) read and write a field or property, public or
'   not (designer controls are Friend WithEvents); Ui.Ctl(form, "name") finds a control by Name.
' - Code that ends the process (VB End) runs in a child process: Ui.Child("Class.Method", env) starts
'   `mono NEA01.Tests.exe Class.Method`, whose Main runs that Public Shared Sub inside Ui.Run and
'   prints each message as "MSG caption|text" (new lines as \n) at once (Ui.Say(line) prints more); it returns
'   exit code and output.
Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

Public Class Msg
    Public Caption As String
    Public Text As String
    Public Overrides Function ToString() As String
        Return Caption & "|" & Text
    End Function
End Class

Public NotInheritable Class Ui
    Public Shared ReadOnly Messages As New List(Of Msg)
    ' Child mode: print each message when it is shown.
    Public Shared Echo As Boolean

    Private Shared ReadOnly Work As New BlockingCollection(Of Action)
    Private Shared ReadOnly Answers As New Queue(Of DialogResult)
    Private Shared ReadOnly Handlers As New Dictionary(Of String, Action(Of Form))
    Private Shared ReadOnly Seen As New List(Of Form)
    Private Shared UiThread As Thread
    Private Shared Rescue As Boolean
    Private Shared Dead As String
    Private Shared Current As ManualResetEventSlim
    Private Shared WithEvents Poll As System.Windows.Forms.Timer

    ''' <summary>Runs action on the UI thread and waits; rethrows what it throws.</summary>
    Public Shared Sub Run(action As Action, Optional timeoutSeconds As Integer = 60)
        If Dead IsNot Nothing Then Throw New InvalidOperationException("UI thread stuck since an earlier test: " & Dead)
        Start()
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim(False)
        Current = done
        Work.Add(Sub()
                     Messages.Clear() : Answers.Clear() : Handlers.Clear() : Seen.Clear() : Rescue = False
                     Try
                         action()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(timeoutSeconds * 1000) Then
            Dim stuck = "UI action did not finish in " & timeoutSeconds & " s. Messages: " &
                        String.Join(" / ", Messages) & ". Open forms: " & OpenFormNames()
            ' Rescue: the poll hides every form and answers every message box until the action returns.
            Rescue = True
            Dim freed = done.Wait(30000)
            If Not freed Then Dead = stuck
            Throw New TimeoutException(stuck & If(freed, "", " (the UI thread stays stuck: later tests fail at once)"))
        End If
        If failure IsNot Nothing Then
            If TypeOf failure Is TargetInvocationException AndAlso failure.InnerException IsNot Nothing Then
                failure = failure.InnerException
            End If
            Throw New Exception(failure.Message & " (messages: " & String.Join(" / ", Messages) & ")", failure)
        End If
    End Sub

    Public Shared Sub Answer(ParamArray results As DialogResult())
        For Each r In results
            Answers.Enqueue(r)
        Next
    End Sub

    Public Shared Sub OnShown(formName As String, handler As Action(Of Form))
        Handlers(formName) = handler
    End Sub

    Public Shared Sub Click(owner As Object, name As String)
        Dim c = Value(owner, name)
        If TypeOf c Is ToolStripItem Then
            DirectCast(c, ToolStripItem).PerformClick()
        Else
            DirectCast(c, IButtonControl).PerformClick()
        End If
    End Sub

    ''' <summary>Clicks control c at point p (c's coordinates) with the pointer, then types keys (xdotool key names:
    ''' "K 0 alt+g"), as a user does: real X events, handled in their order by the form's own modal loop once the
    ''' caller returns to it (Application.DoEvents would skip the mnemonics). The click gives c the focus. An Alt
    ''' press and release comes first: Mono keeps Alt down when the release of an earlier Alt+letter reached a form
    ''' that the letter had closed, and then takes each key typed as Alt+key (a mnemonic).</summary>
    Public Shared Sub Keys(c As Control, p As Drawing.Point, keys As String)
        Dim s = c.PointToScreen(p)
        Process.Start(New ProcessStartInfo("xdotool", "windowfocus --sync " & c.FindForm().Handle.ToInt64() & " key alt mousemove --sync " &
                                           s.X & " " & s.Y & " click 1 key --delay 30 " & keys) With {.UseShellExecute = False}).Dispose()
    End Sub

    Public Shared Function Ctl(f As Control, name As String) As Control
        Dim found = f.Controls.Find(name, True)
        If found.Length = 0 Then Throw New ArgumentException(f.Name & " has no control " & name)
        Return found(0)
    End Function

    Public Shared Function Value(obj As Object, name As String) As Object
        Dim m = FindMember(obj, name)
        If TypeOf m Is PropertyInfo Then Return DirectCast(m, PropertyInfo).GetValue(If(TypeOf obj Is Type, Nothing, obj), Nothing)
        Return DirectCast(m, FieldInfo).GetValue(If(TypeOf obj Is Type, Nothing, obj))
    End Function

    Public Shared Sub SetValue(obj As Object, name As String, value As Object)
        Dim m = FindMember(obj, name)
        If TypeOf m Is PropertyInfo Then
            DirectCast(m, PropertyInfo).SetValue(If(TypeOf obj Is Type, Nothing, obj), value, Nothing)
        Else
            DirectCast(m, FieldInfo).SetValue(If(TypeOf obj Is Type, Nothing, obj), value)
        End If
    End Sub

    ' obj is an instance, or a Type for its Shared members (a Module's fields).
    Private Shared Function FindMember(obj As Object, name As String) As MemberInfo
        Const flags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.IgnoreCase
        Dim t = If(TypeOf obj Is Type, DirectCast(obj, Type), obj.GetType())
        Do While t IsNot Nothing
            Dim p = t.GetProperty(name, flags Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing AndAlso p.GetIndexParameters().Length = 0 Then Return p
            Dim f = t.GetField(name, flags Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f
            t = t.BaseType
        Loop
        Throw New ArgumentException("no field or property " & name & " in " & obj.ToString())
    End Function

    ''' <summary>Runs Public Shared Sub scenario ("Class.Method") of this assembly in a child process.</summary>
    Public Shared Function Child(scenario As String, Optional env As Dictionary(Of String, String) = Nothing,
                                 Optional timeoutSeconds As Integer = 120) As ChildResult
        Dim psi As New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """ " & scenario)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.StandardOutputEncoding = Text.Encoding.UTF8
        psi.StandardErrorEncoding = Text.Encoding.UTF8
        psi.WorkingDirectory = Nea.Dir
        If env IsNot Nothing Then
            For Each kv In env
                psi.EnvironmentVariables(kv.Key) = kv.Value
            Next
        End If
        Using p = Process.Start(psi)
            Dim errTask = p.StandardError.ReadToEndAsync()
            Dim outTask = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(timeoutSeconds * 1000) Then
                p.Kill()
                Throw New TimeoutException("child " & scenario & " did not end: " & outTask.Result & errTask.Result)
            End If
            Return New ChildResult With {.ExitCode = p.ExitCode, .Output = outTask.Result & errTask.Result}
        End Using
    End Function

    Public Class ChildResult
        Public ExitCode As Integer
        Public Output As String
        Public Function Messages() As List(Of String)
            Return Output.Split({vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("MSG ")).
                Select(Function(l) l.Substring(4).Replace("\n", vbLf)).ToList()
        End Function
    End Class

    ' Child process output, in UTF-8 whatever the console's encoding.
    Private Shared ReadOnly StdOut As New IO.StreamWriter(Console.OpenStandardOutput(), New Text.UTF8Encoding(False)) With {.AutoFlush = True}

    ''' <summary>Writes a line to a child's output (a scenario may report what it saw).</summary>
    Public Shared Sub Say(line As String)
        StdOut.WriteLine(line)
    End Sub

    ' Child process entry: `mono NEA01.Tests.exe Class.Method`.
    Public Shared Function Main(args As String()) As Integer
        Echo = True
        Dim dot = args(0).LastIndexOf("."c)
        Dim t = Assembly.GetExecutingAssembly().GetTypes().First(Function(x) x.Name = args(0).Substring(0, dot) OrElse x.FullName = args(0).Substring(0, dot))
        Dim m = t.GetMethod(args(0).Substring(dot + 1), BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
        Try
            Run(Sub() m.Invoke(Nothing, Nothing), 100)
        Catch ex As Exception
            Say("FAILED " & ex.ToString())
            Return 1
        End Try
        Say("RETURNED")
        Return 0
    End Function

    Private Shared Sub Start()
        If UiThread IsNot Nothing Then Return
        Dim ready As New ManualResetEventSlim(False)
        UiThread = New Thread(Sub()
                                  Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                  Poll = New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                  ready.Set()
                                  For Each a In Work.GetConsumingEnumerable()
                                      a()
                                  Next
                              End Sub)
        ' xunit's unload of the test domain at the end waits for the UI thread: one stuck for good would keep the
        ' process alive, so it ends here, its failures already reported.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             If Dead Is Nothing OrElse Current.Wait(10000) Then Return
                                                             Console.WriteLine("NEA01.Tests: the process ends, the UI thread stuck since: " & Dead)
                                                             Environment.Exit(1)
                                                         End Sub
        UiThread.IsBackground = True
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.Start()
        ready.Wait()
    End Sub

    Private Shared Function Offered(buttons As MessageBoxButtons) As DialogResult()
        Select Case buttons
            Case MessageBoxButtons.OKCancel : Return {DialogResult.OK, DialogResult.Cancel}
            Case MessageBoxButtons.YesNo : Return {DialogResult.Yes, DialogResult.No}
            Case MessageBoxButtons.YesNoCancel : Return {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
            Case MessageBoxButtons.RetryCancel : Return {DialogResult.Retry, DialogResult.Cancel}
            Case MessageBoxButtons.AbortRetryIgnore : Return {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
            Case Else : Return {DialogResult.OK}
        End Select
    End Function

    Private Shared Function OpenFormNames() As String
        Try
            Return String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.Name & " """ & f.Text & """"))
        Catch ex As Exception
            Return "?"
        End Try
    End Function

    ' Runs in the modal loops of ShowDialog and MsgBox.
    Private Shared Sub Poll_Tick(sender As Object, e As EventArgs) Handles Poll.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Visible OrElse f.IsDisposed Then Continue For
            Dim isMessage = f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm"
            If Rescue Then
                Answers.Clear()
                ' Hiding a modal form ends its ShowDialog (under Mono, Dispose would not); forms whose handler ran too.
                If Not isMessage Then f.Hide() : Continue For
            End If
            If Seen.Contains(f) Then Continue For
            If isMessage Then
                Seen.Add(f)
                Dim m As New Msg With {.Caption = f.Text, .Text = CStr(Value(f, "msgbox_text"))}
                Messages.Add(m)
                If Echo Then
                    Say("MSG " & m.ToString().Replace(vbCrLf, "\n").Replace(vbLf, "\n"))
                End If
                Dim choices = Offered(DirectCast(Value(f, "msgbox_buttons"), MessageBoxButtons))
                Dim wanted As New List(Of DialogResult)
                If Answers.Count > 0 Then wanted.Add(Answers.Dequeue())
                wanted.AddRange({DialogResult.No, DialogResult.Cancel, DialogResult.OK})
                ' Setting DialogResult ends the message box's modal loop, as its buttons do.
                f.DialogResult = wanted.First(Function(w) choices.Contains(w))
            ElseIf Handlers.ContainsKey(f.Name) AndAlso Not Rescue Then
                Seen.Add(f)
                Dim h = Handlers(f.Name)
                ' Outside the Tick, so that message boxes the handler opens are answered too.
                f.BeginInvoke(Sub() h(f))
            End If
        Next
    End Sub
End Class
