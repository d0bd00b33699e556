' Stand-in for SDR Console, the host program that the Starter SDR Console menu starts; it is
' installed at the path that SDRCstarter names. It only records that it was started, as a line
' in "SDR Console.log" in its working directory, and ends.
Module SDRConsole

    Sub Main(ByVal args As String())
        IO.File.AppendAllText("SDR Console.log", "started" & vbLf)
    End Sub

End Module
