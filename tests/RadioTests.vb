''' <summary>The main window's jobs, clicked as a user does, with the radio stand-ins answering.</summary>
Public Class RadioTests

    ''' <summary>
    ''' The receive radio holds 435700000, so each sync sends 581605000 − 435700000 + 7000 =
    ''' 145912000 to COM14, after one "FA;" query on COM12.
    ''' </summary>
    <Fact>
    Public Sub PollStartSyncsEverySecondAndStopEndsIt()
        Using bench As New Bench(rxFrequency:=435700000)
            Dim form As Form1 = bench.Start()
            form.MsToolStripMenuItem.PerformClick()
            ' Polling must make two sends within WaitFor's five seconds, or the equality checks
            ' below fail.
            Bench.WaitFor(Function() Bench.Received("COM14").Length >= 2)
            form.NoneToolStripMenuItem.PerformClick()
            Dim sent As Integer = Bench.Received("COM14").Length
            Assert.Equal({"FA;", "FA;"}, Bench.Received("COM12"))
            Assert.Equal({"FA00145912000;", "FA00145912000;"}, Bench.Received("COM14"))
            Assert.Equal(145912000D, form.NumericUpDown1.Value)
            Assert.Equal("Doppler: 7000", form.Text)
            Assert.Equal("Poll Off: ", form.Label1.Text)
            ' A condition that never holds pumps events for the full five seconds, so a sync that
            ' still ran after None would add a line and fail the next check.
            Bench.WaitFor(Function() False)
            Assert.Equal(sent, Bench.Received("COM14").Length)
        End Using
    End Sub

    ''' <summary>
    ''' The sends trace Doppler values 6500, 7000, 7100 and 7000 over the base 581605000 − 435670000
    ''' = 145935000: Button10 takes 500 off the starting 7000, Button8 adds 500, Button9 adds 100
    ''' and Button12 takes 100 off, with one sync each.
    ''' </summary>
    <Fact>
    Public Sub DopplerButtonsChangeDopplerAndSyncOnce()
        Using bench As New Bench()
            Dim form As Form1 = bench.Start()
            form.Button10.PerformClick()
            Assert.Equal({"FA00145941500;"}, Bench.Received("COM14"))
            Assert.Equal(145941500D, form.NumericUpDown1.Value)
            form.Button8.PerformClick()
            form.Button9.PerformClick()
            form.Button12.PerformClick()
            Assert.Equal({"FA00145941500;", "FA00145942000;", "FA00145942100;", "FA00145942000;"}, Bench.Received("COM14"))
            Assert.Equal("Doppler: 7000", form.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Each Button12 sync takes 100 plus the drift step 10 off Doppler: 7000 − 110 = 6890 gives
    ''' 145941890, then 6780 gives 145941780.
    ''' </summary>
    <Fact>
    Public Sub DriftStepIsTakenOffDopplerAtEverySync()
        Using bench As New Bench()
            Dim form As Form1 = bench.Start()
            form.NumericUpDown10.Value = 10
            form.Button12.PerformClick()
            form.Button12.PerformClick()
            Assert.Equal({"FA00145941890;", "FA00145941780;"}, Bench.Received("COM14"))
        End Using
    End Sub

    ''' <summary>
    ''' Red marks transmit and green marks receive, each click sending one command.
    ''' </summary>
    <Fact>
    Public Sub TxAndRxKeyTheTransmitRadio()
        Using bench As New Bench()
            Dim form As Form1 = bench.Start()
            form.Button2.PerformClick()
            Assert.Equal(Color.Red, form.NumericUpDown1.BackColor)
            form.Button1.PerformClick()
            Assert.Equal(Color.Green, form.NumericUpDown1.BackColor)
            Assert.Equal({"TX;", "RX;"}, Bench.Received("COM14"))
        End Using
    End Sub

    ''' <summary>
    ''' RX; follows without another click, so the wait allows up to five seconds for it.
    ''' </summary>
    <Fact>
    Public Sub AmTransmitsInAmAndReturnsToReceive()
        Using bench As New Bench()
            Dim form As Form1 = bench.Start()
            form.Button3.PerformClick()
            Assert.Equal({"TX;", "MD5;"}, Bench.Received("COM14"))
            Assert.Equal("AM: ", form.Label2.Text)
            Bench.WaitFor(Function() Bench.Received("COM14").Length = 3)
            Assert.Equal({"TX;", "MD5;", "RX;"}, Bench.Received("COM14"))
            Assert.Equal(Color.Green, form.NumericUpDown1.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' No RX; is awaited here, so the box is still red straight after the click.
    ''' </summary>
    <Fact>
    Public Sub LsbTransmitsInLsb()
        Using bench As New Bench()
            Dim form As Form1 = bench.Start()
            form.Button4.PerformClick()
            Assert.Equal({"TX;", "MD1;"}, Bench.Received("COM14"))
            Assert.Equal("LSB: ", form.Label2.Text)
            Assert.Equal(Color.Red, form.NumericUpDown1.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' The mode codes sent are USB 2, FM 4, AM 5 and LSB 1.
    ''' </summary>
    <Fact>
    Public Sub ModeMenuSetsTheModeAndNamesIt()
        Using bench As New Bench()
            Dim form As Form1 = bench.Start()
            form.USBToolStripMenuItem.PerformClick()
            Assert.Equal("USB: ", form.Label2.Text)
            form.FMToolStripMenuItem.PerformClick()
            Assert.Equal("FM: ", form.Label2.Text)
            form.AMToolStripMenuItem.PerformClick()
            Assert.Equal("AM: ", form.Label2.Text)
            form.LSBToolStripMenuItem.PerformClick()
            Assert.Equal("LSB: ", form.Label2.Text)
            Assert.Equal({"MD2;", "MD4;", "MD5;", "MD1;"}, Bench.Received("COM14"))
        End Using
    End Sub

    ''' <summary>
    ''' The 300 ms delay leaves the query unanswered at sync time, and in the second run only five
    ''' characters arrive; both send 145941900 = 581605000 − 435670000 + 6900, so 436000000 is never
    ''' used.
    ''' </summary>
    <Fact>
    Public Sub LateOrCutShortReceiveReplyFallsBackToFAinit()
        Using bench As New Bench(rxFrequency:=436000000, rxDelay:=300)
            bench.Start().Button12.PerformClick()
            Assert.Equal({"FA00145941900;"}, Bench.Received("COM14"))
        End Using
        Using bench As New Bench(rxFrequency:=436000000, rxDelay:=300, rxPart:=5)
            bench.Start().Button12.PerformClick()
            Assert.Equal({"FA00145941900;"}, Bench.Received("COM14"))
            ' The rest of the answer comes after the sync; the radio's line stays until it is sent.
            Threading.Thread.Sleep(300)
        End Using
    End Sub

    ''' <summary>
    ''' 500000000 − 435670000 + 6500 = 64336500 is below 100 MHz, yet 100000000 is sent and shown.
    ''' </summary>
    <Fact>
    Public Sub TransmitAtOrBelow100MHzIsSentAndShownAs100000000()
        Using bench As New Bench(500000000)
            Dim form As Form1 = bench.Start()
            form.Button10.PerformClick()
            Assert.Equal({"FA00100000000;"}, Bench.Received("COM14"))
            Assert.Equal(100000000D, form.NumericUpDown1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub StarterStartsSdrConsole()
        Using bench As New Bench()
            Dim form As Form1 = bench.Start()
            form.SDRC1ToolStripMenuItem.PerformClick()
            Bench.WaitFor(Function() File.Exists("SDR Console.log"))
            form.SDRC2ToolStripMenuItem.PerformClick()
            Bench.WaitFor(Function() File.ReadAllLines("SDR Console.log").Length = 2)
            Assert.Equal({"started", "started"}, File.ReadAllLines("SDR Console.log"))
        End Using
    End Sub

End Class
