Imports System.IO
Imports System.Threading
Imports Core

''' <summary>
''' The reader stand-in (stubs/ReaderStandIn), run as a child process on its own loopback address
''' (the reader's DIALOG port 5706 is fixed) with its own discovery port. A test class makes its
''' own subclass, with a parameterless constructor, as its class fixture.
''' </summary>
Public Class StandInProcess
    Implements IDisposable

    Public ReadOnly Address As String
    Public ReadOnly Serial As String
    Public ReadOnly Name As String
    Public ReadOnly DiscoveryPort As Integer = New Random().Next(20000, 30000)
    Private ReadOnly prc As Process

    Public Sub New(address_ As String, serial_ As String, name_ As String, Optional args_ As String = "")
        Address = address_
        Serial = serial_
        Name = name_
        ' The test project copies the stand-in next to the tests.
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReaderStandIn.exe")
        prc = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --address {1} --discovery-port {2} --serial {3} --name ""{4}"" --period 100 --delay 5 {5}",
                                                                         exe, Address, DiscoveryPort, Serial, Name, args_)) With {
                                .UseShellExecute = False, .RedirectStandardOutput = True})
        ' The stand-in writes its first line once its sockets listen; what it writes next is
        ' read and dropped, so that its output never blocks it.
        Dim first As String = prc.StandardOutput.ReadLine()
        If first Is Nothing OrElse Not first.Contains("discovery UDP") Then
            Dispose()
            Throw New InvalidOperationException("the reader stand-in did not start: " & first)
        End If
        Call New Thread(Sub()
                            Do Until prc.StandardOutput.ReadLine() Is Nothing
                            Loop
                        End Sub) With {.IsBackground = True}.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not prc.HasExited Then prc.Kill()
        prc.WaitForExit(5000)
        prc.Dispose()
    End Sub

    ''' <summary>
    ''' Steps the timers, as the main form's timer does, until cond_ holds; False after seconds_.
    ''' </summary>
    Public Shared Function Until(cond_ As Func(Of Boolean), Optional seconds_ As Integer = 15) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until cond_()
            If sw.Elapsed.TotalSeconds > seconds_ Then Return False
            SyncManager.TimerTickLoop()
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

End Class
