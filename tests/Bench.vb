<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A test's own working directory with the radio stand-ins behind COM12 (receive) and COM14
''' (transmit), and the settings that the program finds saved there at its start.
''' </summary>
Public NotInheritable Class Bench
    Implements IDisposable

    Public Const Key As String = "HKEY_CURRENT_USER\Software\IcomPC"
    Public Form As Form1
    Private ReadOnly Lines As New List(Of Process)

    ''' <param name="transponder">Saved as Transponder; Nothing leaves nothing saved.</param>
    ''' <param name="rxDelay">How many milliseconds the receive radio takes to answer.</param>
    ''' <param name="rxPart">How many characters of its answer the receive radio sends before the delay.</param>
    Public Sub New(Optional ByVal transponder As Object = 581605000, Optional ByVal rxFrequency As Integer = 435670000, Optional ByVal rxDelay As Integer = 0, Optional ByVal rxPart As Integer = 0)
        Dim folder As String = Path.Combine(Path.GetTempPath(), "sdrcc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\IcomPC", False)
        If transponder IsNot Nothing Then Microsoft.Win32.Registry.SetValue(Key, "Transponder", transponder)
        Lines.Add(Plug("COM12", rxFrequency & " COM12.log " & rxDelay & " " & rxPart))
        Lines.Add(Plug("COM14", "145000000 COM14.log"))
        WaitFor(Function() File.Exists("COM12") AndAlso File.Exists("COM14"))
    End Sub

    Private Shared Function Plug(ByVal port As String, ByVal radioArgs As String) As Process
        Dim radio As String = Path.Combine(Path.GetDirectoryName(GetType(Bench).Assembly.Location), "Radio.exe")
        Return Process.Start("socat", "pty,raw,echo=0,link=" & port & " ""EXEC:mono '" & radio & "' " & radioArgs & """")
    End Function

    ''' <summary>Starts the program's main window as the program does.</summary>
    Public Function Start() As Form1
        Form = New Form1()
        Form.Show()
        Application.DoEvents()
        Return Form
    End Function

    ''' <summary>The commands that the radio stand-in on the port has received.</summary>
    Public Shared Function Received(ByVal port As String) As String()
        Dim log As String = port & ".log"
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    ''' <summary>Runs the window's events until the condition holds, for at most five seconds.</summary>
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(5)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then Form.Close()
        For Each line As Process In Lines
            line.Kill()
        Next
    End Sub

End Class
