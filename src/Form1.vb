''' <summary>
''' Reads a frequency reply from the device on PortRX and converts it to a transmit frequency. The
''' conversion uses OffsetTX and a Doppler term. The result is then written as a command to the
''' device on PortTX. Both devices share SerialPort2, which is reopened under the other PortName for
''' each exchange. Synchronizuj runs the read, compute and send steps in that fixed order. It runs
''' every second while Timer1 is enabled, and after each Doppler button press. Window position and
''' OffsetTX are kept in the registry between runs.
''' </summary>
Public Class Form1
    Dim PortRX As String = "COM12"
    Dim PortTX As String = "COM14"
    ''' <summary>
    ''' The buttons move this by 100 or 500, and each sync also subtracts Doppkvalt. A nonzero
    ''' Doppkvalt therefore keeps shifting Doppler on every timer tick, not just once.
    ''' </summary>
    Dim Doppler As Integer = 7000
    Dim Doppkvalt As Integer = 0
    ''' <summary>
    ''' FA first holds the raw reply, then the nine-digit frequency string computed from it.
    ''' Send_F_TX relies on that second form.
    ''' </summary>
    Dim FA As String = "FA00435670000;"
    Dim FAinit As String = "FA00435670000;"
    Dim FAc As Integer
    Dim FA_TX As String = "FA00100000000;"
    Dim FA_TXprijate As String
    ''' <summary>
    ''' LoadSettings runs before PortName is set. The 57600 baud set here applies to both devices,
    ''' because they share one port object.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
        SerialPort2.PortName = PortRX
        SerialPort2.BaudRate = 57600
        NumericUpDown1.BackColor = Color.Gray
    End Sub
    Private Sub SaveSettings()
        Dim K As String = "HKEY_CURRENT_USER\Software\IcomPC"
        My.Computer.Registry.SetValue(K, "WindowLeft", Left)
        My.Computer.Registry.SetValue(K, "WindowTop", Top)
        My.Computer.Registry.SetValue(K, "Transponder", OffsetTX)
    End Sub
    Private Sub LoadSettings()
        Dim K As String = "HKEY_CURRENT_USER\Software\IcomPC"
        ' The third argument is the fallback, so the current position is kept when no value has
        ' been saved yet.
        Left = My.Computer.Registry.GetValue(K, "WindowLeft", Left)
        Top = My.Computer.Registry.GetValue(K, "WindowTop", Top)
        OffsetTX = My.Computer.Registry.GetValue(K, "Transponder", OffsetTX)
    End Sub
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SaveSettings()
    End Sub
    ''' <summary>
    ''' Each step reads FA as left by the step before, so this order must not change.
    ''' </summary>
    Private Sub Synchronizuj()

        Text = "Doppler: " & Doppler
        Zjisti_FA()
        Vypocti_F_TX()
        Send_F_TX()
    End Sub

    Private Sub Zjisti_FA()

        ' SerialPort2 serves both radios, so every user closes it first, as a failed call may have
        ' left it open, and again before returning; PortName cannot be changed while it is open.
        SerialPort2.Close()
        SerialPort2.PortName = PortRX
        SerialPort2.Open()

        Dim dataOut As Byte() = System.Text.Encoding.ASCII.GetBytes("FA;")
        SerialPort2.BaseStream.Write(dataOut, 0, dataOut.Length)
        SerialPort2.BaseStream.Flush()
        ' The 50 ms wait gives the device time to answer. ReadExisting returns only what has
        ' arrived, which may be nothing or part of a reply.
        System.Threading.Thread.Sleep(50)
        FA = SerialPort2.ReadExisting()

        SerialPort2.Close()
    End Sub
    Private Sub Vypocti_F_TX()
        ' An empty reply, or one cut short before the 13 characters read below, falls back to
        ' FAinit, so the last sync does not leave FA blank.
        If FA.Length < 13 Then FA = FAinit
        ' This takes the nine digits after "FA00", so "FA00435670000;" gives 435670000.
        FA = FA.Substring(4, 9)
        ' With FA 435670000 and OffsetTX 145000000, FAc becomes 290670000. The difference is taken
        ' in whichever direction keeps it positive.
        FAc = CInt(FA)
        If FAc > OffsetTX Then
            FAc = FAc - OffsetTX
        Else
            FAc = OffsetTX - FAc
        End If

        Doppler = Doppler - Doppkvalt
        ' Continuing the example with Doppler 7000 and Doppkvalt 0, FAc becomes 290677000.
        FAc = FAc + Doppler
        ' Results at or below 100000000 are clamped to that value, so the command never carries a
        ' smaller frequency.
        If FAc > 100000000 Then
            FA = FAc
        Else
            FA = "100000000"
        End If
        ' The string is converted implicitly to Decimal. NumericUpDown throws if the value lies
        ' outside its Minimum and Maximum.
        NumericUpDown1.Value = FA

    End Sub


    ''' <summary>
    ''' Callers put the command into FA_TX first. Any reply within the 50 ms wait is stored in
    ''' FA_TXprijate.
    ''' </summary>
    Sub Posli_do_TX()
        SerialPort2.Close()
        SerialPort2.PortName = PortTX
        SerialPort2.Open()

        Dim dataOut As Byte() = System.Text.Encoding.ASCII.GetBytes(FA_TX)
        SerialPort2.BaseStream.Write(dataOut, 0, dataOut.Length)
        SerialPort2.BaseStream.Flush()
        System.Threading.Thread.Sleep(50)
        FA_TXprijate = SerialPort2.ReadExisting()
        SerialPort2.Close()
    End Sub

    Private Sub Send_F_TX()
        ' Builds a command such as "FA00290677000;" from the nine digits left in FA.
        FA_TX = "FA00" + FA + ";"
        Posli_do_TX()

    End Sub
    Private Sub TXsub()
        ' The colour shows the state last commanded: red after TX, green after RX or when polling
        ' starts.
        FA_TX = "TX;"
        NumericUpDown1.BackColor = Color.Red
        Posli_do_TX()

    End Sub
    Private Sub RXsub()
        FA_TX = "RX;"
        NumericUpDown1.BackColor = Color.Green

        Posli_do_TX()
    End Sub
    Private Sub USBsub()
        ' The mode codes sent are MD1 for LSB, MD2 for USB, MD4 for FM and MD5 for AM. The label
        ' shows the mode last sent.
        FA_TX = "MD2;"
        Posli_do_TX()
        Label2.Text = "USB: "
    End Sub
    Private Sub LSBsub()
        FA_TX = "MD1;"
        Posli_do_TX()
        Label2.Text = "LSB: "
    End Sub
    Private Sub FMsub()
        FA_TX = "MD4;"
        Posli_do_TX()
        Label2.Text = "FM: "
    End Sub
    Private Sub AMsub()
        FA_TX = "MD5;"
        Posli_do_TX()
        Label2.Text = "AM: "
    End Sub
    Private Sub AMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AMToolStripMenuItem.Click
        AMsub()
    End Sub

    Private Sub SatelliteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dialog1.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Synchronizuj()
    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Sends two commands in turn, TX first and then the LSB mode.
        TXsub()
        LSBsub()
    End Sub

    Private Sub MsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsToolStripMenuItem.Click
        ' Polling starts at one sync per second and stops again through NoneToolStripMenuItem.
        Timer1.Interval = 1000
        Timer1.Enabled = True
        Label1.Text = "Inc.: "
        Label1.ForeColor = Color.Blue
        Label2.ForeColor = Color.Blue
        NumericUpDown1.BackColor = Color.Green
    End Sub

    Private Sub NoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoneToolStripMenuItem.Click
        Timer1.Enabled = False
        Label1.Text = "Poll Off: "
        NumericUpDown1.BackColor = Color.Gray
    End Sub

    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Doppler = Doppler + 500
        Synchronizuj()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Doppler = Doppler + 100
        Synchronizuj()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Doppler = Doppler - 500
        Synchronizuj()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Doppler = Doppler - 100
        Synchronizuj()
    End Sub

    Private Sub NumericUpDown10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown10.ValueChanged
        ' The value is read on every later sync, so changing it alters the drift applied on each
        ' tick.
        Doppkvalt = NumericUpDown10.Value
    End Sub

    Private Sub SATToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SATToolStripMenuItem.Click
        Dialog1.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Timer2's first tick sends RX and disables the timer, so the TX lasts roughly one Timer2
        ' interval.
        TXsub()
        AMsub()
        Timer2.Enabled = True
    End Sub

    Private Sub USBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USBToolStripMenuItem.Click
        USBsub()
    End Sub

    Private Sub LSBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LSBToolStripMenuItem.Click
        LSBsub()
    End Sub

    Private Sub FMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FMToolStripMenuItem.Click
        FMsub()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        RXsub()
        Timer2.Enabled = False
    End Sub

    Private Sub TXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TXsub()
    End Sub

    Private Sub RXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RXsub()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RXsub()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TXsub()
    End Sub

    Private Sub SDRC1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SDRC1ToolStripMenuItem.Click
        SDRCstarter.SDRCstart_1()
    End Sub

    Private Sub SDRC2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SDRC2ToolStripMenuItem.Click
        SDRCstarter.SDRCstart_2()
    End Sub
End Class
