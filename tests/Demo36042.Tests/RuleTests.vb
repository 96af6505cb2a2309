Imports Demo_3604_2
Imports Demo_3604_2.c3600

''' <summary>The rules and branches that the window's tasks rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub OneClusterDropsTheSecondAcceleratorAndKeepsTheNarrowWindow()
        ' Changing the "2 OD3604" text of the two-cluster configuration to "1 OD3604" opens a
        ' system with one cluster, so the window stays 430 pixels wide instead of the 860 it
        ' reaches with two.
        Using h As New Harness(Harness.TwoClusters.Replace("2 OD3604", "1 OD3604"))
            h.Open()
            Assert.Equal(430, h.Form.ClientSize.Width)
            Assert.True(h.Form.Grp_A_0.Enabled)
            Assert.False(h.Form.Grp_A_1.Enabled)
            Assert.False(h.Form.Grp_Corona_A_1.Enabled)
            ' The harness reads the form's private sysdev_list array, and its entry at index 4
            ' must be left with valid = 0.
            Assert.Equal(0, CType(h.Field("sysdev_list"), DEVLIST())(4).valid)
        End Using
    End Sub

    ''' <summary>
    ''' detcorona takes its DEVLIST by reference, so the updated structure is copied back out of
    ''' args(0) after the call, and the level it returns must equal the det field it stored.
    ''' </summary>
    Private Shared Function Corona(h As Harness, ByRef dev As DEVLIST, reading As Double) As Double
        Dim args() As Object = {dev, reading}
        Dim det = CDbl(h.CallPrivate("detcorona", args))
        dev = CType(args(0), DEVLIST)
        Assert.Equal(det, dev.det)
        Return det
    End Function

    <Fact>
    Public Sub CoronaDetectorBranches()
        Using h As New Harness()
            ' A zero reading clears the level; a repeated reading leaves it as it is.
            Dim dev As New DEVLIST With {.det = 0.5, .lasti = 1.0}
            Assert.Equal(0.0, Corona(h, dev, 0))
            dev = New DEVLIST With {.det = 0.5, .lasti = 1.0, .lastdi1 = 0.3}
            ' The reading 1.0 equals lasti, so det stays 0.5 and lastdi1 keeps 0.3.
            Assert.Equal(0.5, Corona(h, dev, 1.0))
            Assert.Equal(0.3, dev.lastdi1)
            ' Same direction as last time counts as no ripple: the level decays by a fifth.
            dev = New DEVLIST With {.det = 0.05, .lasti = 1.0, .lastdi1 = 0.01}
            ' The new difference, 1.02 - 1.0 = 0.02, has the same sign as lastdi1 0.01, so 0.05
            ' becomes 0.04; lastdi1 and lasti then take 0.02 and 1.02.
            Assert.Equal(0.04, Corona(h, dev, 1.02), 12)
            Assert.Equal(0.02, dev.lastdi1, 12)
            Assert.Equal(1.02, dev.lasti)
            ' A reversal feeds the change of the difference: |-0.02 - 0.01| / 5.
            dev = New DEVLIST With {.lasti = 1.0, .lastdi1 = 0.01}
            Assert.Equal(0.006, Corona(h, dev, 0.98), 12)
            ' lastdi1 stores the new difference, 0.98 - 1.0 = -0.02, which is under that reading's
            ' cap of 0.098.
            Assert.Equal(-0.02, dev.lastdi1, 12)
            ' Both differences are capped at a tenth of the reading.
            dev = New DEVLIST With {.lasti = 1.0, .lastdi1 = 0.5}
            Assert.Equal(0.01, Corona(h, dev, 0.5), 12)
            ' The drop of 0.5 is held to -0.05, a tenth of the reading 0.5.
            Assert.Equal(-0.05, dev.lastdi1, 12)
            dev = New DEVLIST With {.lasti = 1.0, .lastdi1 = -0.5}
            Assert.Equal(0.04, Corona(h, dev, 2.0), 12)
            ' Rising to 2.0, the step of 1.0 is held to 0.2, a tenth of 2.0.
            Assert.Equal(0.2, dev.lastdi1, 12)
        End Using
    End Sub

    <Fact>
    Public Sub RunningAverageFillsOnTheFirstTickAndRollsOver()
        Using h As New Harness()
            h.Form.BtnOpenCloseSys.PerformClick()
            ' The timer is stopped so that only the explicit TmrMonitor_Tick calls below add
            ' readings.
            h.Form.TmrMonitor.Stop()
            Dim tick = Sub(n As Integer)
                           For i = 1 To n
                               h.CallPrivate("TmrMonitor_Tick", h.Form.TmrMonitor, EventArgs.Empty)
                           Next
                       End Sub
            ' The first tick writes 1500 into all 25 slots, so the meter reads 1500 at once
            ' instead of a partial average.
            tick(1)
            Assert.Equal("1500", h.Form.LblVMeter_A_0.Text)
            C3600_SetOutput(0, DEVTYPE.ACCELERATOR, 0, 2000, 1, -1)
            tick(12)
            ' After 12 more ticks at 2000, 13 slots still hold 1500: (19500 + 24000) / 25 = 1740.
            Assert.Equal((13 * 1500 + 12 * 2000) / 25, Val(h.Form.LblVMeter_A_0.Text), 6)
            ' 25 readings of 2000 replace the whole window, through the wrap back to slot 0.
            tick(13)
            Assert.Equal(2000.0, Val(h.Form.LblVMeter_A_0.Text), 6)
            ' Thirty further ticks wrap the slot index again, and the average stays at 2000.
            tick(30)
            Assert.Equal(2000.0, Val(h.Form.LblVMeter_A_0.Text), 6)
        End Using
    End Sub

    <Fact>
    Public Sub LimitTextCutsLongNumbers()
        Using h As New Harness()
            Assert.Equal("123456", h.CallPrivate("LimitText", "123456"))
            Assert.Equal("12.3456", h.CallPrivate("LimitText", "12.3456789"))
            ' Six characters pass unchanged, the longer number is cut to "12.3456", and text that
            ' is not a number comes back as "0".
            Assert.Equal("0", h.CallPrivate("LimitText", "abcdefg"))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyLogFileNameTurnsLoggingOff()
        Using h As New Harness()
            h.Open()
            ' Set up before the tick, so the setup dialog that the tick opens is answered with OK,
            ' logging enabled and an empty file name.
            Dim dialog As New DialogAnswer("OK", Sub(d)
                                                     d.ChkEnableLog.Checked = True
                                                     d.TxtLogfileName.Text = ""
                                                 End Sub)
            h.Form.cb_Log_F_0.Checked = True
            ' EnableLog is set as soon as the box is ticked, and the empty name only turns it off
            ' afterwards, so the test pumps messages until the box clears.
            Assert.True(CType(h.Field("sysdev_list"), DEVLIST())(2).EnableLog)
            h.PumpUntil(Function() Not h.Form.cb_Log_F_0.Checked)
            Assert.False(h.Form.cb_Log_F_0.Checked)
            Assert.False(CType(h.Field("sysdev_list"), DEVLIST())(2).EnableLog)
        End Using
    End Sub
End Class
