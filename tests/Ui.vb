Imports System.Reflection
Imports System.Threading

' Runs the program's own forms as the program does: on a thread of their own, with the default
' instances (My.Forms) of that thread and Timer1 as the clock, pumped by Application.DoEvents.
Public Module Ui

    ' Mono plays the program's sounds through ALSA. With no sound card here each player thread
    ' never ends and keeps a core busy, so the tests slow down one another; ALSA's null device
    ' takes the sounds instead.
    Sub New()
        Dim conf As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "alsa-null.conf")
        IO.File.WriteAllText(conf, "pcm.!default { type null }" & vbLf)
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", conf)
    End Sub

    ' Runs body on a new STA thread and rethrows what it threw; a hang (a modal box) fails.
    Public Sub Run(body As Action, Optional seconds As Integer = 120)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(seconds * 1000) Then
            t.Abort()
            Throw New TimeoutException("the program did not come back (a modal box or a hang)")
        End If
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' Pumps the UI until cond holds; False when ms pass first.
    Public Function WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 20000) As Boolean
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If cond() Then Return True
            Thread.Sleep(5)
        Loop While sw.ElapsedMilliseconds < ms
        Return False
    End Function

    Public Sub Pump(ms As Integer)
        WaitFor(Function() False, ms)
    End Sub

    ' The default instances of this thread, as `frmUSB.…` in the program's code reaches them.
    ' Its files (jlip.ini, mute.txt, …) are read beside the tests, not beside the test host.
    Public ReadOnly Property Main As frmUSB
        Get
            Dim f As frmUSB = Global.S32Terminal.My.MyProject.Forms.frmUSB
            If redirected Is Nothing OrElse Not redirected.Contains(f) Then
                Beside(f)
                redirected.Add(f)
            End If
            Return f
        End Get
    End Property

    <ThreadStatic> Private redirected As List(Of Object)

    ' Points the paths a form builds from Application.StartupPath at the tests' own folder.
    Public Sub Beside(o As Object)
        If redirected Is Nothing Then redirected = New List(Of Object)
        Dim host As String = Application.StartupPath
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
        For Each f In o.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If f.FieldType Is GetType(String) AndAlso CStr(f.GetValue(o))?.StartsWith(host) Then
                f.SetValue(o, here & CStr(f.GetValue(o)).Substring(host.Length))
            End If
        Next
    End Sub

    ' Shows the main window and waits until the stand-in has plugged itself in and the setup is read;
    ' prepare runs on the shown window before the stand-in plugs in.
    Public Function Connected(Optional prepare As Action(Of frmUSB) = Nothing) As frmUSB
        S32Device.Reset()
        Dim m As frmUSB = Main
        m.Show()
        prepare?.Invoke(m)
        Assert.True(WaitFor(Function() m.USBstat.Text = "Connected" AndAlso m.ReadButton.Enabled, 60000))
        Return m
    End Function

    ' Raises the control's Click as a user's click does, through the Handles clauses.
    Public Sub Click(c As Control)
        CallMethod(c, "OnClick", EventArgs.Empty)
    End Sub

    Public Function GetField(o As Object, name As String) As Object
        Return FindField(o, name).GetValue(o)
    End Function

    Public Sub SetField(o As Object, name As String, value As Object)
        Dim f = FindField(o, name)
        f.SetValue(o, Convert.ChangeType(value, f.FieldType))
    End Sub

    Public Function CallMethod(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(o, args)
    End Function

    Private Function FindField(o As Object, name As String) As FieldInfo
        Dim t As Type = o.GetType()
        Do While t IsNot Nothing
            Dim f = t.GetField(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase)
            If f IsNot Nothing Then Return f
            f = t.GetField("_" & name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase)
            If f IsNot Nothing Then Return f
            t = t.BaseType
        Loop
        Throw New MissingFieldException(o.GetType().Name, name)
    End Function
End Module
