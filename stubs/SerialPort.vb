' Stand-in for System.IO.Ports.SerialPort, compiled into the program only where $(OS) is not
' Windows_NT (see src/QuaveLor.vbproj). Mono's own SerialPort throws on DiscardNull, cannot open a
' pseudo-terminal and never raises DataReceived. This one holds only the members the program
' calls and does the real work on the device file that PortName names: it opens it, writes to it,
' reads it on a thread of its own and raises DataReceived as lines arrive.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

Namespace Global.System.IO.Ports

    Public Class SerialDataReceivedEventArgs
        Inherits EventArgs
    End Class

    Public Class SerialErrorReceivedEventArgs
        Inherits EventArgs
    End Class

    Public Class SerialPinChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class SerialPort
        Inherits System.ComponentModel.Component

        Private Const O_RDWR As Integer = 2
        Private Const O_NOCTTY As Integer = &H100
        Private Const POLLIN As Short = 1

        <StructLayout(LayoutKind.Sequential)>
        Private Structure PollFd
            Public fd As Integer
            Public events As Short
            Public revents As Short
        End Structure

        <DllImport("libc", EntryPoint:="open", SetLastError:=True)>
        Private Shared Function sys_open(path As String, flags As Integer) As Integer
        End Function
        <DllImport("libc", EntryPoint:="close")>
        Private Shared Function sys_close(fd As Integer) As Integer
        End Function
        <DllImport("libc", EntryPoint:="read")>
        Private Shared Function sys_read(fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
        End Function
        <DllImport("libc", EntryPoint:="write")>
        Private Shared Function sys_write(fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
        End Function
        <DllImport("libc", EntryPoint:="poll")>
        Private Shared Function sys_poll(ByRef fds As PollFd, nfds As UInteger, timeout As Integer) As Integer
        End Function

        Public Event DataReceived(sender As Object, e As SerialDataReceivedEventArgs)
        ''' <summary>
        ''' ErrorReceived and PinChanged are never raised by this stub, whereas the real SerialPort
        ''' raises them on line errors and on changes of the modem signals.
        ''' </summary>
        Public Event ErrorReceived(sender As Object, e As SerialErrorReceivedEventArgs)
        Public Event PinChanged(sender As Object, e As SerialPinChangedEventArgs)

        Public Property PortName As String = "COM1"
        Public Property DiscardNull As Boolean
        ''' <summary>
        ''' DtrEnable and RtsEnable are only stored, and the device's control lines are never set
        ''' from them as the real SerialPort does.
        ''' </summary>
        Public Property DtrEnable As Boolean
        Public Property RtsEnable As Boolean

        Private fd As Integer = -1
        Private reader As Thread
        Private ReadOnly inBuffer As New StringBuilder
        Private ReadOnly gate As New Object

        Public Sub New(container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Shared Function GetPortNames() As String()
            Dim names As New Collections.Generic.List(Of String)
            For Each pattern As String In {"ttyS*", "ttyUSB*", "ttyACM*"}
                names.AddRange(Directory.GetFiles("/dev", pattern))
            Next
            Return names.ToArray()
        End Function

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return fd >= 0
            End Get
        End Property

        Public Sub Open()
            If IsOpen Then Throw New InvalidOperationException("The port is already open.")
            Dim handle As Integer = sys_open(PortName, O_RDWR Or O_NOCTTY)
            If handle < 0 Then Throw New IOException("The port '" & PortName & "' does not exist or cannot be opened.")
            fd = handle
            inBuffer.Clear()
            reader = New Thread(AddressOf ReadLoop)
            reader.IsBackground = True
            reader.Start(handle)
        End Sub

        Public Sub Close()
            If Not IsOpen Then Return
            SyncLock gate
                fd = -1
                Monitor.PulseAll(gate)
            End SyncLock
            If reader IsNot Nothing AndAlso reader IsNot Thread.CurrentThread Then reader.Join()
            reader = Nothing
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Sub Write(text As String)
            If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
            Dim data As Byte() = Encoding.ASCII.GetBytes(text)
            If sys_write(fd, data, New IntPtr(data.Length)).ToInt64() <> data.Length Then
                Throw New IOException("Writing to '" & PortName & "' failed.")
            End If
        End Sub

        ''' <summary>
        ''' Returns the text up to the next "\n", without it, and waits for one while the port is
        ''' open; closing the port ends the wait.
        ''' </summary>
        Public Function ReadLine() As String
            SyncLock gate
                Do
                    If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
                    Dim text As String = inBuffer.ToString()
                    Dim lf As Integer = text.IndexOf(vbLf)
                    If lf >= 0 Then
                        inBuffer.Remove(0, lf + 1)
                        Return text.Substring(0, lf)
                    End If
                    Monitor.Wait(gate)
                Loop
            End SyncLock
        End Function

        Public Sub DiscardInBuffer()
            SyncLock gate
                inBuffer.Clear()
            End SyncLock
        End Sub

        ''' <summary>
        ''' Empty here, since Write hands its bytes straight to the device; the real SerialPort
        ''' clears its transmit buffer.
        ''' </summary>
        Public Sub DiscardOutBuffer()
        End Sub

        Private Sub ReadLoop(state As Object)
            Dim handle As Integer = CInt(state)
            Dim buf(255) As Byte
            Dim pfd As New PollFd With {.fd = handle, .events = POLLIN}
            While fd = handle
                If sys_poll(pfd, 1, 100) <= 0 Then Continue While
                Dim n As Integer = CInt(sys_read(handle, buf, New IntPtr(buf.Length)).ToInt64())
                If n <= 0 Then
                    Thread.Sleep(100)
                    Continue While
                End If
                Dim text As String = Encoding.ASCII.GetString(buf, 0, n)
                If DiscardNull Then text = text.Replace(vbNullChar, "")
                SyncLock gate
                    inBuffer.Append(text)
                    Monitor.PulseAll(gate)
                End SyncLock
                ' The real SerialPort raises DataReceived whenever bytes arrive, even partway
                ' through a line, but this stub raises it only once a complete line is buffered.
                RaiseForEachLine()
            End While
            sys_close(handle)
        End Sub

        ' One event for each complete line, as long as the handlers take them, so that a handler's
        ' ReadLine never waits on this thread.
        Private Sub RaiseForEachLine()
            Do
                Dim before As Integer
                SyncLock gate
                    If inBuffer.ToString().IndexOf(vbLf) < 0 Then Return
                    before = inBuffer.Length
                End SyncLock
                RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs())
                SyncLock gate
                    If inBuffer.Length = before Then Return
                End SyncLock
            Loop
        End Sub
    End Class

End Namespace
