''' <summary>
''' Both public subroutines run identical code, launching the executable at one hardcoded Program
''' Files path and returning at once without waiting.
''' </summary>
Module SDRCstarter


    Public Sub SDRCstart_1()

        Dim Filename As String = "C:\Program Files\SDR-Radio.com (V3)\SDR Console.exe"
        Dim prc1 As New Process

        prc1.StartInfo.FileName = Filename
        ' Start throws if the file cannot be launched; no handler here catches it.
        prc1.Start()

    End Sub

    Public Sub SDRCstart_2()

        Dim Filename As String = "C:\Program Files\SDR-Radio.com (V3)\SDR Console.exe"
        Dim prc1 As New Process

        prc1.StartInfo.FileName = Filename
        prc1.Start()

    End Sub

End Module
