Imports System.Net
Imports System.Net.Sockets
Imports Bandwidth_Usage_Monitor

''' <summary>
''' The monitor's timers are driven by calling their tick handlers directly, while real bytes cross
''' the loopback adapter lo that the settings select.
''' </summary>
Public Class MonitorTests
    ''' <summary>
    ''' 2^20 bytes.
    ''' </summary>
    Const MB As Double = 1048576

    ''' <summary>Sends the given number of bytes from one local socket to another, over the loopback adapter lo.</summary>
    Private Shared Sub SendOverLoopback(count As Integer)
        ' Port 0 lets the system pick a free port. LocalEndpoint gives the actual port once Start
        ' has run.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Using client As New TcpClient()
            client.Connect(IPAddress.Loopback, DirectCast(listener.LocalEndpoint, IPEndPoint).Port)
            ' The connection is already queued by Connect, so AcceptTcpClient returns at once on
            ' this single thread.
            Using accepted = listener.AcceptTcpClient()
                client.GetStream.Write(New Byte(count - 1) {}, 0, count)
                Dim buffer(count - 1) As Byte, received = 0
                ' Read may return fewer bytes than asked for, so the loop reads on until all count
                ' bytes have arrived.
                While received < count
                    received += accepted.GetStream.Read(buffer, received, count - received)
                End While
            End Using
        End Using
        listener.Stop()
    End Sub

    <Fact>
    Sub LiveMonitoringCountsTheAdaptersBytes()
        RunOnNewThread(Sub()
                           WriteDaily((TodayKey, 0, 0))
                           WriteSettings(network:="lo")
                           Dim main = StartTests.StartMainForm()
                           ' The first Timer1 tick is expected to hand over to Timer2. The bytes
                           ' sent next are then counted at the Timer2 tick.
                           CallHandler(main, "Timer1_Tick")
                           Assert.True(main.Timer2.Enabled)
                           SendOverLoopback(300000)
                           CallHandler(main, "Timer2_Tick")
                           ' CurrentIN is in KB: at least 300000/1024 ≈ 292.97. BytesR is compared
                           ' with the whole part, 292.
                           Assert.True(CDbl(main.CurrentIN.Text) >= 300000 / 1024)
                           ' On loopback every byte sent is also received, so both the in and out
                           ' totals grow by at least 300000.
                           Assert.True(Val(main.DailyIn.Text) >= 300000 AndAlso Val(main.DailyOut.Text) >= 300000)
                           Assert.True(Val(main.BytesR.Text) >= Int(300000 / 1024))
                           ' Bytes moved after a measurement count too, over the next two ticks of the running timers.
                           SendOverLoopback(200000)
                           ' After each tick either timer may be the enabled one, so each step
                           ' calls whichever is enabled. The two calls stand for the running
                           ' timers' next ticks.
                           For Each tick In {1, 2}
                               CallHandler(main, If(main.Timer1.Enabled, "Timer1_Tick", "Timer2_Tick"))
                           Next
                           ' 300000 + 200000 = 500000: bytes sent after a measurement are not
                           ' lost.
                           Assert.True(Val(main.DailyIn.Text) >= 500000)
                       End Sub)
    End Sub

    <Fact>
    Sub GraphDrawsARateOfOver1000KBpsAtTheTop()
        RunOnNewThread(Sub()
                           WriteDaily((TodayKey, 0, 0))
                           WriteSettings(network:="lo")
                           Dim main = StartTests.StartMainForm()
                           CallHandler(main, "Timer1_Tick")
                           ' 1100000/1024 ≈ 1074 KB, over 1000, in one measurement.
                           SendOverLoopback(1100000)
                           CallHandler(main, "Timer2_Tick")
                           Dim graph = DirectCast(main.picGraph.Image, Bitmap)
                           ' The newest rate is drawn at the bitmap's right edge. A rate over the
                           ' scale is expected to reach one of the top five rows in green.
                           Assert.Contains(Color.Green.ToArgb, Enumerable.Range(0, 5).Select(Function(y) graph.GetPixel(graph.Width - 1, y).ToArgb))
                       End Sub)
    End Sub

    <Fact>
    Sub LimitBarHoverShowsTheUsedPartOfTheDailyLimit()
        RunOnNewThread(Sub()
                           ' 1024 MB in plus 512 MB out is 1.5 GB, against a daily limit of 3. So
                           ' the limit counts in and out together.
                           WriteDaily((TodayKey, 1024 * MB, 512 * MB))
                           WriteSettings(network:="lo", dailylimit:="3")
                           Dim main = StartTests.StartMainForm()
                           CallHandler(main, "Timer1_Tick")
                           CallHandler(main, "Timer2_Tick")
                           CallHandler(main, "DownloadBar_MouseHover")
                           Assert.Equal("1.50 GB of 3.00 GB limit used.", main.ToolStripStatusLabel1.Text)
                       End Sub)
    End Sub

    <Fact>
    Sub TrialLimitStopsMonitoringPast100MBADay()
        RunOnNewThread(Sub()
                           ' 101 MB is already recorded for today, above the 100 MB trial cap.
                           WriteDaily((TodayKey, 101 * MB, 0))
                           WriteSettings(network:="lo")
                           ' A message box blocks the thread until it is answered, so answering
                           ' must be set up before anything can open one.
                           Dim messages = AnswerMessageBoxes(DialogResult.OK)
                           Dim main = StartTests.StartMainForm()
                           CallHandler(main, "Timer1_Tick")
                           CallHandler(main, "Timer2_Tick")
                           Assert.Equal("101", main.MegaR.Text)
                           ' One measurement cycle past the cap is expected to stop all three
                           ' timers and show the trial message once.
                           Assert.Equal({False, False, False}, {main.Timer1.Enabled, main.Timer2.Enabled, main.SaveTimer.Enabled})
                           Assert.Equal({"Trial Version limited to monitoring 100MB per day"}, messages)
                       End Sub)
    End Sub
End Class
