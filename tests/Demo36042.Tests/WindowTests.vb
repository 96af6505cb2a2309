Imports Demo_3604_2.c3600

''' <summary>One test for each task of the window, through the program's own form and the stand-in library.</summary>
Public Class WindowTests

    <Fact>
    Public Sub ProgramStartsAndStaysUp()
        Dim exe = GetType(Demo_3604_2.Demo_3604_2).Assembly.Location
        ' The program's own assembly is started under mono as a separate process, without the
        ' shell.
        Using p = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            ' Still running after 4000 ms counts as staying up; the process is then killed so it
            ' does not outlive the test, and exited stays False for the assertion.
            Dim exited = p.WaitForExit(4000)
            If Not exited Then p.Kill()
            Assert.False(exited, "the program ended at start")
        End Using
    End Sub

    <Fact>
    Public Sub StartListsPortsAndDisablesGroups()
        Using h As New Harness()
            Dim ports = System.IO.Ports.SerialPort.GetPortNames().OrderBy(Function(p) p).ToList()
            ' Both lists are sorted before comparing, since the order in which the form adds ports
            ' is not checked.
            Assert.Equal(ports, h.Form.ComPortList.Items.Cast(Of String)().OrderBy(Function(p) p).ToList())
            ' The first port is selected when any exist; with none, the selection stays at -1.
            Assert.Equal(If(ports.Count > 0, 0, -1), h.Form.ComPortList.SelectedIndex)
            ' Before any Open, every device group and corona group is disabled.
            For Each grp In {h.Form.Grp_A_0, h.Form.Grp_A_1, h.Form.Grp_B_0, h.Form.Grp_B_1, h.Form.Grp_F_0, h.Form.Grp_F_1, h.Form.Grp_Corona_A_0, h.Form.Grp_Corona_A_1}
                Assert.False(grp.Enabled, grp.Name)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OpenShowsConfigurationAndPresentOutputs()
        Using h As New Harness()
            h.Open()
            Dim f = h.Form
            Assert.Equal("OD3604", f.txtModel.Text)
            Assert.Equal("SN36040001", f.TxtSerialNumber.Text)
            Assert.Equal("2", f.txtClusters.Text)
            Assert.True(f.ChkValidSysConfig.Checked)
            Assert.True(f.ChkValidDevConfig_A_0.Checked)
            Assert.Equal("Ver.0110:0120-0130-0000  0210:0220-0230-0000", f.LblFWVersion.Text)
            Assert.Equal("uA", f.LblIMeterUnits_A_0.Text)
            Assert.Equal("A", f.LblIMeterUnits_F_1.Text)
            ' 30000 V: LargeChange 300, top value 30000; 5 A held as 50000: LargeChange 500.
            Assert.Equal(300, f.scrollSetpoint_A_1.LargeChange)
            ' A WinForms scroll bar can be scrolled only up to Maximum - LargeChange + 1, so 30000
            ' + 300 - 1 = 30299 makes 30000 the top reachable value; 50000 + 500 - 1 = 50499 does
            ' the same for the filament.
            Assert.Equal(30299, f.scrollSetpoint_A_1.Maximum)
            Assert.Equal(500, f.scrollSetpoint_F_0.LargeChange)
            Assert.Equal(50499, f.scrollSetpoint_F_0.Maximum)
            ' The supply's present outputs are read back, and still held after Open writes them.
            Assert.Equal(1500, f.scrollSetpoint_A_0.Value)
            Assert.Equal("1500", f.LblSetpoint_A_0.Text)
            Assert.True(f.chkOutputEnable_A_0.Checked)
            Assert.Equal(25000, f.scrollSetpoint_F_0.Value)
            ' Filament values are held in ten-thousandths of an amp, so 25000 is shown as 2.5.
            Assert.Equal("2.5", f.LblSetpoint_F_0.Text)
            Assert.True(f.chkOutputEnable_F_0.Checked)
            Assert.False(f.chkOutputEnable_B_0.Checked)
            ' Output returns the library's stored value and enable flag, so Open wrote back the
            ' same 1500 V and 2.5 A it read, both enabled.
            Assert.Equal(Tuple.Create(1500.0, 1), Harness.Output(DEVTYPE.ACCELERATOR, 0))
            Assert.Equal(Tuple.Create(2.5, 1), Harness.Output(DEVTYPE.FILAMENT, 0))
            For Each grp In {f.Grp_A_0, f.Grp_A_1, f.Grp_B_0, f.Grp_B_1, f.Grp_F_0, f.Grp_F_1, f.Grp_Corona_A_0, f.Grp_Corona_A_1}
                Assert.True(grp.Enabled, grp.Name)
            Next
            ' Two clusters widen the window to 860 pixels; with one cluster it stays at 430.
            Assert.Equal(860, f.ClientSize.Width)
            Assert.Equal("Close", f.BtnOpenCloseSys.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OpenFailingShowsTheErrorAndEnablesNothing()
        ' With no configuration text, opening fails with code -9, and the message box that
        ' DialogAnswer answers with OK carries that code and its text.
        Using h As New Harness(Nothing)
            Dim box As New DialogAnswer("OK")
            h.Open()
            Assert.Equal("Error opening system: (-9) Read timeout", box.Text)
            Assert.False(h.Form.PnlSystem.Enabled)
            Assert.False(h.Form.Grp_A_0.Enabled)
            Assert.False(h.Form.BtnResetSystem.Enabled)
            Assert.Equal("Open", h.Form.BtnOpenCloseSys.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CloseClearsAndOpensAgain()
        Using h As New Harness()
            h.Open()
            h.Form.BtnOpenCloseSys.PerformClick()
            Assert.Equal("Open", h.Form.BtnOpenCloseSys.Text)
            Assert.Equal("", h.Form.txtModel.Text)
            Assert.Equal("", h.Form.TxtSerialNumber.Text)
            Assert.Equal("", h.Form.txtClusters.Text)
            Assert.False(h.Form.ChkValidSysConfig.Checked)
            Assert.False(h.Form.Grp_A_0.Enabled)
            Assert.False(h.Form.Grp_F_1.Enabled)
            ' The port list is usable again, so the second Open goes through the same path as the
            ' first.
            Assert.True(h.Form.ComPortList.Enabled)
            h.Open()
            Assert.Equal("OD3604", h.Form.txtModel.Text)
            Assert.True(h.Form.Grp_A_0.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ResetTurnsTheOutputsOff()
        Using h As New Harness()
            h.Open()
            ' Reset leaves each output at 0 and disabled, as the (0.0, 0) pairs show.
            h.Form.BtnResetSystem.PerformClick()
            Assert.Equal(Tuple.Create(0.0, 0), Harness.Output(DEVTYPE.ACCELERATOR, 0))
            Assert.Equal(Tuple.Create(0.0, 0), Harness.Output(DEVTYPE.FILAMENT, 0))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsBothVersions()
        Using h As New Harness()
            ' Set up before the click, so the About box is dismissed with OK and its text is kept
            ' for the checks.
            Dim box As New DialogAnswer("OK")
            h.Form.BtnAbout.PerformClick()
            Assert.Contains("Demo_3604_2 version : 1.3.0", box.Text)
            Assert.Contains("DLL API version : 1.2.3", box.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MovingABarSendsTheSetpointWhenIdle()
        Using h As New Harness()
            h.Open()
            h.Form.scrollSetpoint_A_0.Value = 2000
            h.Form.scrollSetpoint_F_0.Value = 12345
            ' The label follows the bar at once: 12345 ten-thousandths is 1.2345 A.
            Assert.Equal("1.2345", h.Form.LblSetpoint_F_0.Text)
            ' The value reaches the library only later, so messages are pumped until the filament
            ' output shows it.
            h.PumpUntil(Function() Harness.Output(DEVTYPE.FILAMENT, 0).Item1 = 1.2345)
            Assert.Equal(Tuple.Create(1.2345, 1), Harness.Output(DEVTYPE.FILAMENT, 0))
            ' Only the last bar moved is sent.
            Assert.Equal(1500.0, Harness.Output(DEVTYPE.ACCELERATOR, 0).Item1)
            h.Form.scrollSetpoint_A_0.Value = 2001
            h.PumpUntil(Function() Harness.Output(DEVTYPE.ACCELERATOR, 0).Item1 = 2001)
            ' A later move of the accelerator bar on its own is sent, with the output still
            ' enabled.
            Assert.Equal(Tuple.Create(2001.0, 1), Harness.Output(DEVTYPE.ACCELERATOR, 0))
        End Using
    End Sub

    <Fact>
    Public Sub OutputEnableSwitchesTheSupply()
        Using h As New Harness()
            h.Open()
            h.Form.chkOutputEnable_B_1.Checked = True
            ' Ticking the enable box switches the index-1 bias output on in the library at once,
            ' without pumping.
            Assert.Equal(1, Harness.Output(DEVTYPE.BIAS, 1).Item2)
            h.Form.chkOutputEnable_A_0.Checked = False
            ' Unticking the enable box turns the output off but leaves its 1500 V value.
            Assert.Equal(Tuple.Create(1500.0, 0), Harness.Output(DEVTYPE.ACCELERATOR, 0))
        End Using
    End Sub

    <Fact>
    Public Sub MetersShowAveragedReadingsUntilUnticked()
        Using h As New Harness()
            h.Open()
            ' 1500 V on 100 MOhm: 15 uA and 25 + 0.0225 W degrees; 2.5 A on 1.5 Ohm: 3.75 V.
            h.PumpUntil(Function() h.Form.LblVMeter_A_0.Text = "1500")
            Assert.Equal(15.0, Val(h.Form.LblIMeter_A_0.Text), 6)
            Assert.Equal("25.0225", h.Form.LblTMeter_A_0.Text)
            Assert.Equal(3.75, Val(h.Form.LblVMeter_F_0.Text), 6)
            Assert.Equal(2.5, Val(h.Form.LblIMeter_F_0.Text), 6)
            h.Form.chkMeterScan_A_0.Checked = False
            h.Form.chkOutputEnable_A_0.Checked = False
            ' With its meter unticked the label is no longer refreshed, so it still shows 1500
            ' after 400 ms even though the output is now off.
            h.Pump(400)
            Assert.Equal("1500", h.Form.LblVMeter_A_0.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CoronaBarFollowsRipplingCurrent()
        ' The replacement puts 0.002 in place of 0 in every entry that reads "1e8 0 1500 1"; the
        ' first accelerator's corona bar must then rise into 1..1000 while the second stays at 0.
        Using h As New Harness(Harness.TwoClusters.Replace("1e8 0 1500 1", "1e8 0.002 1500 1"))
            h.Open()
            h.PumpUntil(Function() h.Form.pb_Corona_A_0.Value > 0)
            Assert.InRange(h.Form.pb_Corona_A_0.Value, 1, 1000)
            Assert.Equal(0, h.Form.pb_Corona_A_1.Value)
        End Using
        ' Steady 15 uA holds Accelerator 1 at 300; an unmetered Accelerator 2 after it leaves that bar alone.
        Using h As New Harness(Harness.TwoClusters.Replace("1e8 0 0 0", "1e8 0.002 1500 1"))
            h.Open()
            ' Waiting for a value between 0 and 150 on the second accelerator's bar shows its
            ' ripple is being measured before the other meters are unticked, which leaves
            ' Accelerator 1's meter scanning.
            h.PumpUntil(Function() h.Form.pb_Corona_A_1.Value > 0 AndAlso h.Form.pb_Corona_A_1.Value < 150)
            For Each meter In {h.Form.chkMeterScan_B_0, h.Form.chkMeterScan_F_0, h.Form.chkMeterScan_A_1}
                meter.Checked = False
            Next
            h.Pump(500)
            Assert.Equal(300, h.Form.pb_Corona_A_0.Value)
        End Using
    End Sub

    ''' <summary>Ticks Accelerator 1's Log box, answers setup_log with logFile and ticksPerLog, and waits for lines lines.</summary>
    Private Shared Sub StartLog(h As Harness, logFile As String, ticksPerLog As String, lines As Integer)
        Dim dialog As New DialogAnswer("OK", Sub(d)
                                                 d.ChkEnableLog.Checked = True
                                                 d.TxtLogfileName.Text = logFile
                                                 d.TicksPerLog.Text = ticksPerLog
                                             End Sub)
        h.Form.cb_Log_A_0.Checked = True
        ' Polls until the program has created the file and written at least the requested number
        ' of lines.
        h.PumpUntil(Function() File.Exists(logFile) AndAlso File.ReadAllLines(logFile).Length >= lines)
    End Sub

    <Fact>
    Public Sub LogWritesHeaderAndAveragedLines()
        Dim logFile = Path.GetTempFileName()
        ' GetTempFileName creates the file, so it is deleted at once, and StartLog then waits for
        ' the program to create it.
        File.Delete(logFile)
        Try
            Using h As New Harness()
                h.Open()
                StartLog(h, logFile, "3", 3)
                h.Form.cb_Log_A_0.Checked = False
                Dim lines = File.ReadAllLines(logFile)
                ' The header line names the 3 ticks averaged into each logged line.
                Assert.EndsWith("3 times averaged, 0seconds period", lines(0))
                ' Each data line holds the averaged voltage and current, 1500 and 15, separated by
                ' runs of spaces.
                Assert.Equal({"1500", "15"}, lines(1).Split(" "c).Where(Function(s) s <> "").ToArray())
                ' Unticking the Log box stops the writing, so the file holds the header and two
                ' data lines.
                Assert.Equal(3, lines.Length)

                ' Ticks that are not a number keep the 3 set before.
                StartLog(h, logFile & "2", "abc", 1)
                h.Form.cb_Log_A_0.Checked = False
                Assert.EndsWith("3 times averaged, 0seconds period", File.ReadAllLines(logFile & "2")(0))

                Dim cancel As New DialogAnswer("Cancel")
                h.Form.cb_Log_B_0.Checked = True
                ' Answering the setup dialog with Cancel leaves cb_Log_B_0 unticked.
                Assert.False(h.Form.cb_Log_B_0.Checked)
            End Using
        Finally
            File.Delete(logFile)
            File.Delete(logFile & "2")
        End Try
    End Sub

    <Fact>
    Public Sub LogLeftOnAcrossCloseAndOpenEndsAsAnEmptyNameEndsIt()
        Dim logFile = Path.GetTempFileName()
        File.Delete(logFile)
        Try
            Using h As New Harness()
                h.Open()
                StartLog(h, logFile, "1", 2)
                ' The system is closed while logging is on, and the lines written so far are kept
                ' to compare after reopening.
                h.Form.BtnOpenCloseSys.PerformClick()
                Dim written = File.ReadAllLines(logFile)
                h.Open()
                ' The timer is stopped so that exactly the ticks driven below run.
                h.Form.TmrMonitor.Stop()
                ' Past the 200 ticks per log that Open sets.
                For i = 1 To 201
                    h.CallPrivate("TmrMonitor_Tick", h.Form.TmrMonitor, EventArgs.Empty)
                Next
                Assert.False(h.Form.cb_Log_A_0.Checked)
                ' The Log box ends unticked, and the file holds no line beyond those written
                ' before Close.
                Assert.Equal(written, File.ReadAllLines(logFile))
            End Using
        Finally
            File.Delete(logFile)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheWindowClosesTheLibrary()
        Using h As New Harness()
            h.Open()
            ' Closing the form must also close the library, so a later C3600_GetOutput call
            ' answers C3600_ERR_CLOSED.
            h.Form.Close()
            Dim data As Double, rawdata, enable As Integer
            Assert.Equal(C3600_ERR_CLOSED, C3600_GetOutput(0, DEVTYPE.ACCELERATOR, 0, data, rawdata, enable, -1))
        End Using
    End Sub
End Class
