Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Runs the program's forms on one UI thread with a message loop, as the program runs them, and
''' lets a test act on them from its own thread: a test calls into the UI thread through Run, and
''' answers a modal dialog the way a person would, through the dialog's own controls.
''' </summary>
Friend Module Ui
    Private pump As Control

    Private Sub EnsureThread()
        If pump IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                pump = New Control()
                                pump.CreateControl()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Function Run(Of T)(f As Func(Of T)) As T
        EnsureThread()
        Return CType(pump.Invoke(f), T)
    End Function

    Sub Run(a As Action)
        EnsureThread()
        pump.Invoke(a)
    End Sub

    ''' <summary>Starts an action that may open a modal dialog; End waits for it.</summary>
    Function Begin(a As Action) As IAsyncResult
        EnsureThread()
        Return pump.BeginInvoke(a)
    End Function

    Sub [End](r As IAsyncResult)
        Assert.True(r.AsyncWaitHandle.WaitOne(30000), "the UI action did not end")
        pump.EndInvoke(r)
    End Sub

    Sub WaitUntil(cond As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do
            If Run(cond) Then Return
            Assert.True(Date.Now < until, "timed out waiting")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Waits for a modal dialog other than the main form and returns it.</summary>
    Function Dialog(Optional seconds As Integer = 20) As Form
        Dim found As Form = Nothing
        WaitUntil(Function()
                      For Each f As Form In Application.OpenForms
                          If Not TypeOf f Is Global.QuaveLor.Form1 AndAlso f.Visible AndAlso f.Modal Then found = f
                      Next
                      Return found IsNot Nothing
                  End Function, seconds)
        Return found
    End Function

    Function All(root As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each c As Control In root.Controls
            found.Add(c)
            found.AddRange(All(c))
        Next
        Return found
    End Function

    ''' <summary>
    ''' Waits for a modal dialog and answers it as a person would: types fileName into a file
    ''' dialog's name box if given, then presses the button for result, found by its text. Returns the message a
    ''' message box showed, or the dialog's title.
    ''' </summary>
    Function Answer(result As DialogResult, Optional fileName As String = Nothing) As String
        Dim d As Form = Dialog()
        Return Run(Function()
                       Dim shown As String = d.Text
                       Dim message = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                       If message IsNot Nothing Then shown = CStr(message.GetValue(d))
                       Dim names As String() = If(result = DialogResult.OK, {"OK", "Open", "Save"}, {result.ToString()})
                       For Each c As Control In All(d)
                           If fileName IsNot Nothing AndAlso c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = fileName
                       Next
                       For Each c As Control In All(d)
                           Dim b = TryCast(c, Button)
                           If b IsNot Nothing AndAlso b.Visible AndAlso Array.IndexOf(names, b.Text.Replace("&", "")) >= 0 Then
                               b.PerformClick()
                               Return shown
                           End If
                       Next
                       Throw New InvalidOperationException("no button " & result.ToString() & " on " & shown)
                   End Function)
    End Function
End Module
