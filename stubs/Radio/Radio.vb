' Stand-in for a radio on a serial CAT line: one runs behind each port, its standard input and
' output joined to the port by socat. It holds a frequency, a mode and a transmit state; after
' each command it answers with the state that the command set or asked for, as a radio with
' auto information on does ("?;" for a command it doesn't know). Each command goes as a line to
' its log before the answer. An answer delay in milliseconds makes it a radio that answers late;
' with PART, the answer's first PART characters go at once and the rest after the delay.
' Usage: Radio.exe FREQUENCY LOGFILE [DELAY [PART]]
Module Radio

    Sub Main(ByVal args As String())
        Dim frequency As Long = CLng(args(0))
        Dim logFile As String = args(1)
        Dim delay As Integer = If(args.Length > 2, CInt(args(2)), 0)
        Dim part As Integer = If(args.Length > 3, CInt(args(3)), 0)
        Dim mode As String = "2"
        Dim transmitting As Boolean = False
        Dim input As IO.Stream = Console.OpenStandardInput()
        Dim output As IO.Stream = Console.OpenStandardOutput()
        Dim command As New Text.StringBuilder()
        Do
            Dim b As Integer = input.ReadByte()
            If b < 0 Then Exit Do
            If b <> AscW(";"c) Then
                command.Append(ChrW(b))
                Continue Do
            End If
            Dim received As String = command.ToString()
            command.Clear()
            IO.File.AppendAllText(logFile, received & ";" & vbLf)
            Dim answer As String
            Select Case Left(received, 2)
                Case "FA"
                    If received.Length > 2 Then frequency = CLng(received.Substring(2))
                    answer = "FA" & frequency.ToString("D11") & ";"
                Case "MD"
                    If received.Length > 2 Then mode = received.Substring(2)
                    answer = "MD" & mode & ";"
                Case "TX", "RX"
                    transmitting = (received = "TX")
                    answer = If(transmitting, "TX;", "RX;")
                Case Else
                    answer = "?;"
            End Select
            Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(answer)
            Dim first As Integer = Math.Min(part, bytes.Length)
            output.Write(bytes, 0, first)
            output.Flush()
            Threading.Thread.Sleep(delay)
            output.Write(bytes, first, bytes.Length - first)
            output.Flush()
        Loop
    End Sub

End Module
