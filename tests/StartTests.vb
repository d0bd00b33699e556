''' <summary>
''' Checks the settings that Form1 keeps under Bench.Key in the current user's registry, together
''' with the shared OffsetTX value. A window position and Transponder saved before start come back
''' as Location and OffsetTX, and closing writes the current ones back. With nothing saved the
''' window still opens with its default title. The SAT dialog changes OffsetTX only through OK.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartRestoresSavedSettingsAndClosingSavesThem()
        Using bench As New Bench(500000000)
            Microsoft.Win32.Registry.SetValue(Bench.Key, "WindowLeft", 123)
            Microsoft.Win32.Registry.SetValue(Bench.Key, "WindowTop", 77)
            Dim form As Form1 = bench.Start()
            Assert.Equal(New Point(123, 77), form.Location)
            Assert.Equal(500000000, OffsetTX)

            form.Location = New Point(210, 90)
            ' Changing OffsetTX after start shows that closing saves its current value as
            ' Transponder, not the value read at start.
            OffsetTX = 581605000
            form.Close()
            Assert.Equal(210, Microsoft.Win32.Registry.GetValue(Bench.Key, "WindowLeft", Nothing))
            Assert.Equal(90, Microsoft.Win32.Registry.GetValue(Bench.Key, "WindowTop", Nothing))
            Assert.Equal(581605000, Microsoft.Win32.Registry.GetValue(Bench.Key, "Transponder", Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartWithNothingSavedOpensTheWindow()
        Using bench As New Bench(Nothing)
            Dim form As Form1 = bench.Start()
            Assert.True(form.Visible)
            Assert.Equal("SDR CC - pelvelin LEO sats controller", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SatCancelLeavesTheTransponderAndOkSetsIt()
        Using bench As New Bench()
            Dim form As Form1 = bench.Start()
            For Each button As String In {"Cancel", "OK"}
                form.SATToolStripMenuItem.PerformClick()
                Dim dialog As Dialog1 = Application.OpenForms.OfType(Of Dialog1)().Single()
                ' On the second pass this shows that the first pass's Cancel left OffsetTX at
                ' 581605000.
                Assert.Equal(581605000D, dialog.NumericUpDown1.Value)
                dialog.NumericUpDown1.Value = 435000000
                If button = "OK" Then dialog.OK_Button.PerformClick() Else dialog.Cancel_Button.PerformClick()
                Assert.True(dialog.IsDisposed)
            Next
            Assert.Equal(435000000, OffsetTX)
        End Using
    End Sub

End Class
