Imports System.IO
Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the main form as My.Application does (the default instance, shown on the UI thread) with
''' the settings a test saves first, and closes it again.
''' </summary>
Friend Module App
    Public ReadOnly Settings As Global.QuaveLor.My.MySettings = Global.QuaveLor.My.MySettings.Default
    Public ReadOnly Work As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "qv-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Backup As String = Path.Combine(Work, "saved") & "/"

    ''' <summary>Saves the settings a start restores; the folder for backups exists already.</summary>
    Sub Save(model As Short, mode As Short, Optional port As String = "/nonexistent", Optional list As Boolean = True)
        Directory.CreateDirectory(Backup)
        Settings.tScale = model
        Settings.Mode = mode
        Settings.Port = port
        Settings.DspMd = list
        Settings.BupDir = Backup
        Settings.ID_number = "1"
        Settings.West = True
        Settings.体重 = True
    End Sub

    Function Start(model As Short, mode As Short, Optional port As String = "/nonexistent", Optional list As Boolean = True) As Global.QuaveLor.Form1
        Save(model, mode, port, list)
        Return Show()
    End Function

    Function Show() As Global.QuaveLor.Form1
        Return Run(Function()
                       Dim f As Global.QuaveLor.Form1 = Global.QuaveLor.My.MyProject.Forms.Form1
                       f.Show()
                       Return f
                   End Function)
    End Function

    ''' <summary>Closes the main form, and first any window a failed test left open.</summary>
    Sub Close(f As Global.QuaveLor.Form1)
        Run(Sub()
                For Each other As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().ToList()
                    If other IsNot f Then other.Close()
                Next
            End Sub)
        Run(Sub()
                f.ControlTable.fModify = False
                f.Close()
            End Sub)
    End Sub

    ''' <summary>A fresh copy of a file under tests/data, saved by the program itself.</summary>
    Function Data(name As String) As String
        Dim copy As String = Path.Combine(Work, Guid.NewGuid().ToString("N") & "-" & name)
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(App).Assembly.Location), "data", name), copy)
        Return copy
    End Function

    ''' <summary>ファイル > 開く, choosing file in the dialog.</summary>
    Sub Open(f As Global.QuaveLor.Form1, file As String)
        Dim r = Begin(Sub() f.開くOToolStripMenuItem1.PerformClick())
        Answer(Windows.Forms.DialogResult.OK, file)
        [End](r)
    End Sub

    ''' <summary>Raises a control's Click as a mouse click on it would; on the UI thread.</summary>
    Sub ClickNow(c As Windows.Forms.Control)
        c.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Sub Click(c As Windows.Forms.Control)
        Run(Sub() ClickNow(c))
    End Sub

    ''' <summary>Holds keys down (xdotool names, "ctrl+shift") while action runs, as for a modified click.</summary>
    Sub Holding(keys As String, action As Action)
        Process.Start("xdotool", "keydown " & keys).WaitForExit()
        Try
            Thread.Sleep(300)
            action()
        Finally
            Process.Start("xdotool", "keyup " & keys).WaitForExit()
        End Try
    End Sub
End Module

''' <summary>
''' The stand-in scale (stubs/scale) on the far end of a socat pseudo-terminal pair; Port is the end
''' the program opens. What the scale prints, the commands it got among them, is kept.
''' </summary>
Friend Class StandIn
    Implements IDisposable

    Public ReadOnly Port As String
    Private ReadOnly far As String
    Private ReadOnly args As String
    Private socat, scale As Process
    Private ReadOnly output As New List(Of String)

    Sub New(model As String, Optional weight As String = "62.4", Optional fat As String = "21.5", Optional start As Boolean = True, Optional delay As Integer = 0)
        Dim dir As String = Path.Combine(Work, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Port = Path.Combine(dir, "pc")
        far = Path.Combine(dir, "scale")
        args = String.Join(" ", far, model, weight, fat, delay)
        If start Then Me.Start()
    End Sub

    Sub Start()
        socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & far) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim until As Date = Date.Now.AddSeconds(10)
        While Not (File.Exists(Port) AndAlso File.Exists(far))
            Assert.True(Date.Now < until, "socat made no pair")
            Thread.Sleep(50)
        End While
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(StandIn).Assembly.Location), "Scale.exe")
        scale = New Process With {.StartInfo = New ProcessStartInfo("mono", """" & exe & """ " & args) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True}}
        AddHandler scale.OutputDataReceived, Sub(s, e)
                                                 If e.Data IsNot Nothing Then SyncLock output : output.Add(e.Data) : End SyncLock
                                             End Sub
        scale.Start()
        scale.BeginOutputReadLine()
        WaitFor(Function(l) l.Contains("ready"))
    End Sub

    ''' <summary>The commands the scale got, in order.</summary>
    Function Received() As List(Of String)
        SyncLock output
            Return output.Where(Function(l) l.StartsWith("<- ")).Select(Function(l) l.Substring(3)).ToList()
        End SyncLock
    End Function

    Sub WaitFor(match As Func(Of String, Boolean), Optional seconds As Integer = 30)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do
            SyncLock output
                If output.Any(match) Then Return
            End SyncLock
            Assert.True(Date.Now < until, "the scale did not print what was awaited: " & String.Join(" | ", output))
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>A line on the scale's standard input: in 通常モード it measures by itself.</summary>
    Sub Press()
        scale.StandardInput.WriteLine()
        scale.StandardInput.Flush()
    End Sub

    ''' <summary>A line the scale sends of its own, such as an error code.</summary>
    Sub Says(text As String)
        Dim data As Byte() = System.Text.Encoding.ASCII.GetBytes(text & vbCrLf)
        Using port As New FileStream(far, FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            port.Write(data, 0, data.Length)
        End Using
    End Sub

    ''' <summary>The scale stops answering; the line stays.</summary>
    Sub Silence()
        scale.Kill()
        scale.WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In {scale, socat}
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
        Next
    End Sub
End Class
