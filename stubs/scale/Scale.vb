' Stand-in for the body composition scale, a device that can't be had here. It plays one model on
' the far end of a socat pseudo-terminal pair, answers each command the way the program's code
' checks it, and measures with the weight and body-fat % given on its command line as its sensor
' readings; height, age, sex and the rest are what the program sent.
'
'   mono Scale.exe DEVICE MODEL WEIGHT FAT [DELAY]
'     DEVICE  the end of the pair that the program does not open
'     MODEL   MC-180, MC-190, DC-320, DC-250, MC-780, MC-980, DC-217, DC-430 or DC-270
'     DELAY   milliseconds the scale takes before each answer, as a slow scale does (none unless given)
'
' G or G0 starts a measurement. In 通常モード (after M0) each line typed on its standard input
' starts one, and the result is sent by itself. A weight over the 270 kg capacity gives E1.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Threading

Module Scale
    ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    ReadOnly CommaTags As New Dictionary(Of String, String) From {
        {"D0", "Pt"}, {"D1", "GE"}, {"D2", "Bt"}, {"D3", "Hm"}, {"D4", "AG"}, {"D5", "ID"}, {"D9", "hE"}}
    Const Capacity As Decimal = 270D

    Dim model As String
    Dim weight, fat As Decimal
    Dim delay As Integer
    ' Reading and writing take a stream each: one shared stream writes back what it has read.
    Dim portIn, portOut As FileStream
    ReadOnly portLock As New Object
    ' The latest value of each D command the program sent.
    ReadOnly profile As New Dictionary(Of String, String)
    Dim mode As String = "M1"
    Dim measuring As Boolean
    ReadOnly f2Answered As New ManualResetEvent(False)

    Sub Main(args As String())
        If args.Length <> 4 AndAlso args.Length <> 5 Then
            Console.Error.WriteLine("usage: mono Scale.exe DEVICE MODEL WEIGHT FAT [DELAY]")
            Environment.Exit(2)
        End If
        model = args(1)
        weight = Decimal.Parse(args(2), Inv)
        fat = Decimal.Parse(args(3), Inv)
        If args.Length = 5 Then delay = Integer.Parse(args(4), Inv)
        portIn = New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        portOut = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Console.WriteLine("{0} ready on {1}: {2} kg, {3} %", model, args(0), weight, fat)
        Dim keyboard As New Thread(AddressOf ReadStandardInput) With {.IsBackground = True}
        keyboard.Start()
        Dim line As New StringBuilder
        Do
            Dim b As Integer = portIn.ReadByte()
            If b < 0 Then
                Thread.Sleep(50)
            ElseIf b = 10 Then
                Answer(line.ToString().TrimEnd(ChrW(13)))
                line.Clear()
            Else
                line.Append(ChrW(b))
            End If
        Loop
    End Sub

    Sub ReadStandardInput()
        While Console.ReadLine() IsNot Nothing
            If mode = "M0" Then Measure() Else Console.WriteLine("not in 通常モード (M0): nothing measured")
        End While
    End Sub

    Sub Send(text As String)
        Dim data As Byte() = Encoding.ASCII.GetBytes(text & vbCrLf)
        SyncLock portLock
            portOut.Write(data, 0, data.Length)
            portOut.Flush()
        End SyncLock
        Console.WriteLine("-> " & text)
    End Sub

    Sub Answer(line As String)
        Console.WriteLine("<- " & line)
        If line = "" Then Return
        Thread.Sleep(delay)
        Dim code As String = Left(line, 2)
        If line = "q" OrElse line = "Q" OrElse code = "Z2" OrElse code = "H0" OrElse code = "H1" Then
            Send("@")
        ElseIf code = "M0" OrElse code = "M1" OrElse code = "M2" Then
            mode = code
            Send("@")
        ElseIf code = "S?" Then
            Send(If(measuring, "S2", "S1"))
        ElseIf code = "X0" OrElse code = "X1" Then
            If code = "X0" Then profile.Remove("D9")
            Send("@")
        ElseIf code = "F2" Then
            Send("@")
            f2Answered.Set()
        ElseIf code = "P1" Then
            Send("@")
            Dim printer As New Thread(Sub()
                                          Thread.Sleep(1500)
                                          Send("P1,0")
                                      End Sub) With {.IsBackground = True}
            printer.Start()
        ElseIf line = "G" OrElse line = "G0" Then
            ' DC-250, DC-217 and DC-270 start without a reply.
            If model <> "DC-250" AndAlso model <> "DC-217" AndAlso model <> "DC-270" Then Send("@")
            Measure()
        ElseIf code.StartsWith("D") Then
            Dim value As String = line.Substring(2)
            profile(code) = value
            If model.StartsWith("MC-") Then
                Send(If(code = "D5" AndAlso (model = "MC-180" OrElse model = "MC-190") AndAlso Val(value) = 0, "D5!", code))
            ElseIf CommaTags.ContainsKey(code) Then
                Select Case code
                    Case "D0", "D3", "D9"
                        value = Decimal.Parse(value, Inv).ToString("0.0", Inv)
                    Case "D4"
                        value = CInt(value).ToString(Inv)
                End Select
                Send(code & "," & CommaTags(code) & "," & value)
            End If
        Else
            Console.WriteLine("   (unknown command, no answer)")
        End If
    End Sub

    Sub Measure()
        If measuring Then Return
        measuring = True
        f2Answered.Reset()
        Dim t As New Thread(AddressOf RunMeasurement) With {.IsBackground = True}
        t.Start()
    End Sub

    Sub RunMeasurement()
        Thread.Sleep(1000)
        If weight > Capacity Then
            Send("E1")
        Else
            For Each status As String In {"z0", "z1", "Wn," & weight.ToString("0.0", Inv), "F0", "I5", "F5", "I6", "F6"}
                Send(status)
                Thread.Sleep(300)
            Next
            Send(ResultLine())
            ' The DC-320 asks for Z2 and F2 once it has the result; the end comes after them.
            If model = "DC-320" AndAlso mode <> "M0" Then f2Answered.WaitOne(10000)
            Thread.Sleep(1000)
            Send("S1")
        End If
        measuring = False
    End Sub

    Function Setting(code As String, fallback As String) As String
        If profile.ContainsKey(code) Then Return profile(code)
        Return fallback
    End Function

    Function Number(code As String, fallback As String) As Decimal
        Return Decimal.Parse(Setting(code, fallback), Inv)
    End Function

    Function ResultLine() As String
        Dim clothes As Decimal = Number("D0", "0")
        Dim height As Decimal = Number("D3", "170")
        Dim net As Decimal = weight - clothes
        Dim square As Decimal = (height / 100D) * (height / 100D)
        Dim now As Date = Date.Now
        Dim f As New List(Of String) From {"{0", "MO", model, "ID", Setting("D5", "0").Trim(""""c),
            If(model = "MC-780" OrElse model = "MC-980", "DT", "DA"), now.ToString("yyyy/MM/dd", Inv),
            "TI", now.ToString("HH:mm", Inv), "Bt", Setting("D2", "0"), "GE", If(mode = "M2", "2", Setting("D1", "1")),
            "AG", CInt(Number("D4", "30")).ToString(Inv), "Hm", height.ToString("0.0", Inv)}
        If model = "DC-250" AndAlso profile.ContainsKey("D9") Then f.AddRange({"hE", Number("D9", "0").ToString("0.0", Inv)})
        f.AddRange({"Pt", clothes.ToString("0.0", Inv), "Wk", net.ToString("0.0", Inv), "FW", fat.ToString("0.0", Inv),
                    "fW", (net * fat / 100D).ToString("0.0", Inv), "MI", (net / square).ToString("0.0", Inv)})
        If model = "MC-190" AndAlso mode = "M2" Then
            Dim before As Decimal = Number("D7", "0")
            Dim due As String = Setting("D6", now.ToString("MMdd", Inv))
            f.AddRange({"nD", due.Substring(0, 2) & "/" & due.Substring(2, 2), "nB", (net - before).ToString("0.0", Inv),
                        "nG", CInt(Number("D8", "0")).ToString(Inv), "nI", (before / square).ToString("0.0", Inv)})
        End If
        If (model = "MC-780" OrElse model = "MC-980") AndAlso profile.ContainsKey("D6") Then f.AddRange({"gF", CInt(Number("D6", "0")).ToString(Inv)})
        Dim text As String = String.Join(",", f)
        Dim sum As Integer = 0
        For Each c As Char In text
            sum = sum Xor AscW(c)
        Next
        Return text & ",CS," & sum.ToString("X2")
    End Function
End Module
