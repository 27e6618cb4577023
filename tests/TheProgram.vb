' The program, started as it starts itself, on a thread of its own: so each test has a default form
' of its own, with the settings saved beforehand and an output folder of its own. Its thread ends
' with the test, since Mono's drawing hangs when two programs paint at once.
Public Class TheProgram
    Implements IDisposable

    Public Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "cpu-log-tests-" & Process.GetCurrentProcess().Id)
    ' What xdg-open was asked to open, a line each: the tests' own xdg-open only notes it.
    Public Shared ReadOnly Opened As String = Path.Combine(Root, "opened.txt")
    Public ReadOnly Folder As String = Path.Combine(Root, Path.GetRandomFileName())
    Public Form As Main
    Private ReadOnly UI As Thread

    Shared Sub New()
        Directory.CreateDirectory(Root)
        File.WriteAllText(Path.Combine(Root, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Opened & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(Root, "xdg-open") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Root & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub New()
        Directory.CreateDirectory(Folder)
        RegSave("basedir", Folder & "\")
        RegSave("freq", "5")
        UI = New Thread(Sub()
                            Form = Global.Log_CPU_Usage.My.MyProject.Forms.Main
                            Call New Global.Log_CPU_Usage.My.MyApplication().Run(New String() {})
                        End Sub)
        UI.IsBackground = True
        UI.Start()
        ' Main_Load ends by starting Timer2.
        WaitFor(Function() Form IsNot Nothing AndAlso Form.IsHandleCreated AndAlso OnForm(Function(f) f.Timer2.Enabled))
    End Sub

    ' Ends the program's thread without closing the window, which would end the tests too.
    Public Sub Dispose() Implements IDisposable.Dispose
        Form.BeginInvoke(New Action(AddressOf Application.ExitThread))
        UI.Join(5000)
    End Sub

    ' Does a step on the program's thread, where its own events run.
    Public Function OnForm(Of T)(ByVal stepFunction As Func(Of Main, T)) As T
        Return DirectCast(Form.Invoke(stepFunction, Form), T)
    End Function

    Public Sub OnForm(ByVal stepAction As Action(Of Main))
        Form.Invoke(stepAction, Form)
    End Sub

    ' Does a step that opens dialogs and answers each with the button named, as a user would.
    ' Gives the dialogs' titles.
    Public Function Answering(ByVal stepAction As Action(Of Main), ByVal ParamArray buttons() As String) As List(Of String)
        Dim titles As New List(Of String)
        Dim stepDone As IAsyncResult = Form.BeginInvoke(stepAction, Form)
        For Each name As String In buttons
            Dim dialog As Form = Nothing
            WaitFor(Function()
                        dialog = OnForm(Function(f) Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) TypeOf o IsNot Main AndAlso o.Visible))
                        Return dialog IsNot Nothing
                    End Function)
            titles.Add(OnForm(Function(f) dialog.Text))
            OnForm(Sub(f) FindButton(dialog, name).PerformClick())
            WaitFor(Function() OnForm(Function(f) Not dialog.Visible))
        Next
        WaitFor(Function() stepDone.IsCompleted)
        Form.EndInvoke(stepDone)
        Return titles
    End Function

    Private Function FindButton(ByVal parent As Control, ByVal name As String) As Button
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = name Then Return child
            Dim inner As Button = FindButton(child, name)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ' Raises an event the way its source does, through the source's own On... method: a timer's
    ' tick, a click or double-click, a key.
    Public Shared Sub Raise(ByVal source As Object, ByVal method As String, ByVal e As EventArgs)
        source.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(source, {e})
    End Sub

    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(20)
        Do Until condition()
            If Now > until Then Throw New TimeoutException()
            Thread.Sleep(100)
        Loop
    End Sub

End Class
