' Connects the form to a c3600 power system, ties each device the system reports to its panel of
' on-screen controls, and then monitors, logs and adjusts those devices. OpenSystem reads the
' system and device configurations and fills sysdev_list, which is indexed by device number;
' TmrMonitor_Tick later walks slots 0 to 15 of that list and reads meters only for slots marked
' valid. Meter readings pass through a moving average shared through metercnt, then go to the
' labels, to LogToFile, and, for enabled accelerators, to detcorona. The init counter separates
' setpoint changes made in code from changes the user makes, so that only user changes start
' TmrScrollIdle.
Option Strict Off
Option Explicit On 

Imports System.IO

Partial Public Class Demo_3604_2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Returns True only when both the open and the system-configuration read succeed; otherwise it
	''' shows the failing status and returns False, and OpenCloseSystem then calls CloseSystem to
	''' undo partial state.
	''' </summary>
	Private Function OpenSystem() As Boolean
		Dim is_valid_devcfg, maxsetting, largestep As Integer
		Dim portName As String
		Dim portnum, status, devnum As Integer
		Dim devcfg As c3600.DEV_CONFIG = New c3600.DEV_CONFIG()

		Dim fwversion As String = ""

		' Mid drops the first three characters of the list item and Val reads the number that
		' follows, so "COM3" gives "3" and port index 2, because the DLL port number is
		' zero-based.
		portName = Mid(CType(ComPortList.SelectedItem, String), 4)
		portnum = CInt(Val(portName) - 1)

		status = c3600.C3600_OpenSystem(sysid, portnum, c3600.INFINITE_WAIT)
		If status = 0 Then
			' status is overwritten here, so a failed configuration read also leads to the error
			' message below, even though the form has already been resized.
			status = c3600.C3600_GetSysConfig(sysid, syscfg, is_valid_syscfg, c3600.INFINITE_WAIT)

			' Two clusters double the width to show the second column of panels; any other cluster
			' count gives the single-column width.
			If syscfg.num_clusters = 2 Then
				Me.ClientSize = New System.Drawing.Size(860, 480)
			Else
				Me.ClientSize = New System.Drawing.Size(430, 480)
			End If

			If status = 0 Then

				SysConfigToGrid()

				devnum = 0

				' Device numbers are requested from 0 upward, and enumeration ends at the first
				' call that returns a nonzero status.
				While c3600.C3600_GetDevConfig(sysid, devnum, devcfg, is_valid_devcfg, c3600.INFINITE_WAIT) = 0
					Dim addrstring, suppressor As String

					Dim cluster As Integer
					Dim minor_rev As Integer

					cluster = devcfg.devaddr >> 3
					minor_rev = devcfg.devaddr >> 1 And 3
					addrstring = cluster.ToString & "." & minor_rev.ToString & "." & (devcfg.devaddr And 1).ToString

					If devcfg.devtype = c3600.DEVTYPE.BIAS Then
						suppressor = "/SUPPRESSOR"
					Else
						suppressor = ""
					End If

					' The zero prefix lets short hex values still fill the four characters kept,
					' so fwversion &H1A3 contributes "01A3". A fragment is added for every
					' enumerated device, whether or not it gets a panel.
					fwversion = fwversion & RightString("0000000" & Hex(devcfg.fwversion), 4)
					' Only type_index 0 and 1 of each device type are tied to a panel; any other
					' device keeps its existing valid flag.
					If (devcfg.devtype = c3600.DEVTYPE.ACCELERATOR) And (devcfg.type_index < 2) Then
						sysdev_list(devnum).valid = 1
						sysdev_list(devnum).dev = devcfg

						If devcfg.type_index = 0 Then
							' is_valid_devcfg is an Integer, and Option Strict Off turns a nonzero
							' value into a checked box.
							ChkValidDevConfig_A_0.Checked = is_valid_devcfg

							sysdev_list(devnum).sb_setpoint = scrollSetpoint_A_0

							If devcfg.setpoint_type = c3600.SIGTYPE.VOLTS Then
								LblIMeterUnits_A_0.Text = "uA"
								' A ScrollBar reaches at most Maximum - LargeChange + 1 by user
								' input, so adding largestep - 1 makes the device maximum
								' reachable: max 3000 gives a step of 30, a Maximum of 3029, and
								' 3029 - 30 + 1 = 3000.
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max + largestep - 1)
							Else
								LblIMeterUnits_A_0.Text = "A"
								' Amp setpoints are multiplied by AMP2SCROLL_BAR_RANGE so that the
								' integer scroll bar can hold fractional amps; the setpoint label
								' divides the value back.
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE + largestep - 1)
							End If

							scrollSetpoint_A_0.Maximum = maxsetting
							scrollSetpoint_A_0.LargeChange = largestep
							scrollSetpoint_A_0.SmallChange = 1

							sysdev_list(devnum).cb_outen = chkOutputEnable_A_0
							sysdev_list(devnum).cb_meteren = chkMeterScan_A_0
							sysdev_list(devnum).LblSetpoint = LblSetpoint_A_0
							sysdev_list(devnum).LblVMeter = LblVMeter_A_0
							sysdev_list(devnum).LblIMeter = LblIMeter_A_0
							sysdev_list(devnum).LblTMeter = LblTMeter_A_0
							sysdev_list(devnum).cb_Log = cb_Log_A_0
							' Each Open resets the log period to 200 monitor ticks and clears the
							' file name, so logging must be set up again through the log dialog.
							sysdev_list(devnum).TicksPerLog = 200
							sysdev_list(devnum).TxtLogfileName = ""
							Grp_A_0.Enabled = True
							Grp_Corona_A_0.Enabled = True
						ElseIf devcfg.type_index = 1 Then
							If (syscfg.num_clusters = 1) Then
								sysdev_list(devnum).valid = 0
							Else
								ChkValidDevConfig_A_1.Checked = is_valid_devcfg

								sysdev_list(devnum).sb_setpoint = scrollSetpoint_A_1

								If devcfg.setpoint_type = c3600.SIGTYPE.VOLTS Then
									LblIMeterUnits_A_1.Text = "uA"
									largestep = CInt(devcfg.range(devcfg.setpoint_type).max / 100)
									maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max + largestep - 1)
								Else
									LblIMeterUnits_A_1.Text = "A"
									largestep = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE / 100)
									maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE + largestep - 1)
								End If

								scrollSetpoint_A_1.Maximum = maxsetting
								scrollSetpoint_A_1.LargeChange = largestep
								scrollSetpoint_A_1.SmallChange = 1

								sysdev_list(devnum).cb_outen = chkOutputEnable_A_1
								sysdev_list(devnum).cb_meteren = chkMeterScan_A_1
								sysdev_list(devnum).LblSetpoint = LblSetpoint_A_1
								sysdev_list(devnum).LblVMeter = LblVMeter_A_1
								sysdev_list(devnum).LblIMeter = LblIMeter_A_1
								sysdev_list(devnum).LblTMeter = LblTMeter_A_1
								sysdev_list(devnum).cb_Log = cb_Log_A_1
								sysdev_list(devnum).TicksPerLog = 200
								sysdev_list(devnum).TxtLogfileName = ""
								' Second-index panels are made visible as well as enabled, while
								' first-index panels are only enabled.
								Grp_A_1.Visible = True
								Grp_A_1.Enabled = True
								Grp_Corona_A_1.Visible = True
								Grp_Corona_A_1.Enabled = True
							End If
						End If
					ElseIf (devcfg.devtype = c3600.DEVTYPE.BIAS) And (devcfg.type_index < 2) Then
						sysdev_list(devnum).valid = 1
						sysdev_list(devnum).dev = devcfg

						If devcfg.type_index = 0 Then
							ChkValidDevConfig_B_0.Checked = is_valid_devcfg

							sysdev_list(devnum).sb_setpoint = scrollSetpoint_B_0

							If devcfg.setpoint_type = c3600.SIGTYPE.VOLTS Then
								LblIMeterUnits_B_0.Text = "uA"
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max + largestep - 1)
							Else
								LblIMeterUnits_B_0.Text = "A"
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE + largestep - 1)
							End If

							scrollSetpoint_B_0.Maximum = maxsetting
							scrollSetpoint_B_0.LargeChange = largestep
							scrollSetpoint_B_0.SmallChange = 1

							sysdev_list(devnum).cb_outen = chkOutputEnable_B_0
							sysdev_list(devnum).cb_meteren = chkMeterScan_B_0
							sysdev_list(devnum).LblSetpoint = LblSetpoint_B_0
							sysdev_list(devnum).LblVMeter = LblVMeter_B_0
							sysdev_list(devnum).LblIMeter = LblIMeter_B_0
							sysdev_list(devnum).LblTMeter = LblTMeter_B_0
							sysdev_list(devnum).cb_Log = cb_Log_B_0
							sysdev_list(devnum).TicksPerLog = 200
							sysdev_list(devnum).TxtLogfileName = ""
							Grp_B_0.Enabled = True
						ElseIf devcfg.type_index = 1 Then
							ChkValidDevConfig_B_1.Checked = is_valid_devcfg

							sysdev_list(devnum).sb_setpoint = scrollSetpoint_B_1

							If devcfg.setpoint_type = c3600.SIGTYPE.VOLTS Then
								LblIMeterUnits_B_1.Text = "uA"
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max + largestep - 1)
							Else
								LblIMeterUnits_B_1.Text = "A"
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE + largestep - 1)
							End If

							scrollSetpoint_B_1.Maximum = maxsetting
							scrollSetpoint_B_1.LargeChange = largestep
							scrollSetpoint_B_1.SmallChange = 1

							sysdev_list(devnum).cb_outen = chkOutputEnable_B_1
							sysdev_list(devnum).cb_meteren = chkMeterScan_B_1
							sysdev_list(devnum).LblSetpoint = LblSetpoint_B_1
							sysdev_list(devnum).LblVMeter = LblVMeter_B_1
							sysdev_list(devnum).LblIMeter = LblIMeter_B_1
							sysdev_list(devnum).LblTMeter = LblTMeter_B_1
							sysdev_list(devnum).cb_Log = cb_Log_B_1
							sysdev_list(devnum).TicksPerLog = 200
							sysdev_list(devnum).TxtLogfileName = ""
							Grp_B_1.Visible = True
							Grp_B_1.Enabled = True
						End If
					ElseIf (devcfg.devtype = c3600.DEVTYPE.FILAMENT) And (devcfg.type_index < 2) Then
						sysdev_list(devnum).valid = 1
						sysdev_list(devnum).dev = devcfg

						If devcfg.type_index = 0 Then
							ChkValidDevConfig_F_0.Checked = is_valid_devcfg

							sysdev_list(devnum).sb_setpoint = scrollSetpoint_F_0

							If devcfg.setpoint_type = c3600.SIGTYPE.VOLTS Then
								LblIMeterUnits_F_0.Text = "uA"
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max + largestep - 1)
							Else
								LblIMeterUnits_F_0.Text = "A"
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE + largestep - 1)
							End If

							scrollSetpoint_F_0.Maximum = maxsetting
							scrollSetpoint_F_0.LargeChange = largestep
							scrollSetpoint_F_0.SmallChange = 1

							sysdev_list(devnum).cb_outen = chkOutputEnable_F_0
							sysdev_list(devnum).cb_meteren = chkMeterScan_F_0
							sysdev_list(devnum).LblSetpoint = LblSetpoint_F_0
							sysdev_list(devnum).LblVMeter = LblVMeter_F_0
							sysdev_list(devnum).LblIMeter = LblIMeter_F_0
							sysdev_list(devnum).LblTMeter = LblTMeter_F_0
							sysdev_list(devnum).cb_Log = cb_Log_F_0
							sysdev_list(devnum).TicksPerLog = 200
							sysdev_list(devnum).TxtLogfileName = ""
							Grp_F_0.Enabled = True
						ElseIf devcfg.type_index = 1 Then
							ChkValidDevConfig_F_1.Checked = is_valid_devcfg

							sysdev_list(devnum).sb_setpoint = scrollSetpoint_F_1

							If devcfg.setpoint_type = c3600.SIGTYPE.VOLTS Then
								LblIMeterUnits_F_1.Text = "uA"
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max + largestep - 1)
							Else
								LblIMeterUnits_F_1.Text = "A"
								largestep = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE / 100)
								maxsetting = CInt(devcfg.range(devcfg.setpoint_type).max * AMP2SCROLL_BAR_RANGE + largestep - 1)
							End If

							scrollSetpoint_F_1.Maximum = maxsetting
							scrollSetpoint_F_1.LargeChange = largestep
							scrollSetpoint_F_1.SmallChange = 1

							sysdev_list(devnum).cb_outen = chkOutputEnable_F_1
							sysdev_list(devnum).cb_meteren = chkMeterScan_F_1
							sysdev_list(devnum).LblSetpoint = LblSetpoint_F_1
							sysdev_list(devnum).LblVMeter = LblVMeter_F_1
							sysdev_list(devnum).LblIMeter = LblIMeter_F_1
							sysdev_list(devnum).LblTMeter = LblTMeter_F_1
							sysdev_list(devnum).cb_Log = cb_Log_F_1
							sysdev_list(devnum).TicksPerLog = 200
							sysdev_list(devnum).TxtLogfileName = ""
							Grp_F_1.Visible = True
							Grp_F_1.Enabled = True
						End If
					End If

					' Separators follow each device's version: ":" after an accelerator, two
					' spaces after NONE index 1, nothing after NONE index 3, and "-" after
					' anything else.
					If devcfg.devtype = c3600.DEVTYPE.ACCELERATOR Then
						fwversion = fwversion & ":"
					ElseIf (devcfg.devtype = c3600.DEVTYPE.NONE) And (devcfg.type_index = 1) Then
						fwversion = fwversion & "  "
					ElseIf Not ((devcfg.devtype = c3600.DEVTYPE.NONE) And (devcfg.type_index = 3)) Then
						fwversion = fwversion & "-"
					End If

					' A log left on from before Open has lost its file name above; NewLog takes it to
					' LogToFile's empty-name check, which ends it.
					sysdev_list(devnum).NewLog = True

					ReadDevSetpoint(devnum)

					' Stops any scroll-idle timer already running, since SetpointScrollChanged
					' starts it when init is 0, before the setpoint is programmed directly.
					TmrScrollIdle.Stop()
					ProgramSetpoint(devnum)

					devnum = devnum + 1
				End While

				LblFWVersion.Text = "Ver." & fwversion
				EnableGui(True)
				Return True
			End If
		End If

		' status holds the code of whichever call failed, and the DLL's message for that code is
		' read as an ANSI string from the returned pointer.
		MsgBox("Error opening system: (" & CStr(status) & ") " & Runtime.InteropServices.Marshal.PtrToStringAnsi(c3600.C3600_GetErrorString(status)), MsgBoxStyle.Exclamation, "Error")
		Return False
	End Function

	''' <summary>
	''' The GUI is disabled before the DLL connection closes, and all 16 valid flags are cleared so
	''' that the monitor tick stops reading devices.
	''' </summary>
	Private Sub CloseSystem()
		Dim i As Integer

		EnableGui(False)
		c3600.C3600_CloseSystem(sysid)

		For i = 0 To 15
			sysdev_list(i).valid = 0
		Next i

		DevEmptyGrid()
		SysEmptyGrid()

	End Sub

	''' <summary>
	''' The button caption decides the action, and a failed open is followed by a close to clear the
	''' devices already marked valid.
	''' </summary>
	Private Sub OpenCloseSystem(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOpenCloseSys.Click
		ActiveButton(BtnOpenCloseSys, True)
		If BtnOpenCloseSys.Text = "Open" Then
			If Not OpenSystem() Then CloseSystem()
		Else
			CloseSystem()
		End If
		ActiveButton(BtnOpenCloseSys, False)
	End Sub

	Private Sub BtnResetSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnResetSystem.Click
		' The status returned by the reset is ignored.
		c3600.C3600_SysReset(sysid, 0, c3600.INFINITE_WAIT)
	End Sub

	Private Sub BtnAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAbout.Click
		Dim txt As String
		Dim vers As String = ""
		Dim apivers As String = ""
		Dim maj, min, rev As Integer

		' Major is ApiVersion shifted right by SETPOINT_BITS, minor is bits 16–23, and revision is
		' the low 16 bits; for example, &H01020003 gives minor 2 and revision 3.
		maj = ApiVersion >> SETPOINT_BITS
		min = ApiVersion >> 16 And &HFF
		rev = ApiVersion And &HFFFF
		apivers = maj.ToString & "." & min.ToString & "." & rev.ToString

		maj = APP_VERSION_MAJOR
		min = APP_VERSION_MINOR
		rev = APP_VERSION_BUILD
		vers = maj.ToString & "." & min.ToString & "." & rev.ToString

		txt = "RENDAREN" & vbCrLf & _
		  "  Demo_3604_2 version : " & vers & vbCrLf & _
		  "  mid-3600 DLL API version : " & apivers & vbCrLf

		MessageBox.Show(txt, "About", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
	End Sub

#Region "FORM INITIALIZATION CALLS"

	Private Sub DevEmptyGrid()
		ChkValidDevConfig_A_0.Checked = False
	End Sub

	Private Sub SysEmptyGrid()
		ChkValidSysConfig.Checked = False
		txtModel.Text = ""
		txtClusters.Text = ""
		TxtSerialNumber.Text = ""

	End Sub


	''' <summary>
	''' Option Strict Off converts the Integer validity flag to Boolean and num_clusters to text.
	''' </summary>
	Private Sub SysConfigToGrid()
		ChkValidSysConfig.Checked = is_valid_syscfg
		txtModel.Text = syscfg.model
		txtClusters.Text = syscfg.num_clusters
		TxtSerialNumber.Text = syscfg.serial_num

	End Sub

#End Region

	''' <summary>
	''' One handler serves all six log check boxes; sender is late-bound to read its name.
	''' Cancelling, or pressing OK with logging disabled, unchecks the box, which runs this handler
	''' again through the unchecked branch and clears EnableLog.
	''' </summary>
	Private Sub cb_Log_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_Log_A_0.CheckedChanged, cb_Log_A_1.CheckedChanged, cb_Log_B_0.CheckedChanged, cb_Log_B_1.CheckedChanged, cb_Log_F_0.CheckedChanged, cb_Log_F_1.CheckedChanged
		Dim devnum As Integer
		Dim response As MsgBoxResult
		Dim frm As setup_log
		frm = New setup_log

		devnum = FindDevice(sender.name)

		If sysdev_list(devnum).cb_Log.Checked Then
			frm.ChkEnableLog.Checked = sysdev_list(devnum).EnableLog
			frm.TxtLogfileName.Text = sysdev_list(devnum).TxtLogfileName
			' The Integer is converted to text implicitly because Option Strict is Off.
			frm.TicksPerLog.Text = sysdev_list(devnum).TicksPerLog

			response = frm.ShowDialog()

			If response = MsgBoxResult.Ok Then
				sysdev_list(devnum).EnableLog = frm.ChkEnableLog.Checked
				sysdev_list(devnum).TxtLogfileName = frm.TxtLogfileName.Text
				' Text that is not a number keeps the previous value.
				If IsNumeric(frm.TicksPerLog.Text) Then sysdev_list(devnum).TicksPerLog = CInt(frm.TicksPerLog.Text)

				If (frm.ChkEnableLog.Checked) Then
					' NewLog makes the next LogToFile call write a header for a new file and clear
					' the running sums.
					sysdev_list(devnum).NewLog = True
					sysdev_list(devnum).tickcnt = 0
				Else
					sysdev_list(devnum).cb_Log.Checked = False
				End If
			Else
				sysdev_list(devnum).cb_Log.Checked = False
			End If
		Else
			sysdev_list(devnum).EnableLog = False
		End If
		frm.Dispose()
	End Sub

#Region "LOG FILE TO DISK"
	' Appends string txt with new line char to FileName
	Private Sub LogLine(ByRef txt As String, ByRef FileName As String)
		' File.AppendText creates the file if it does not exist, and the writer is closed after
		' each line so that no handle stays open between ticks.
		Dim st As StreamWriter
		st = File.AppendText(FileName)
		st.WriteLine(txt)
		st.Flush()
		st.Close()
	End Sub

	''' <summary>
	''' Called on every monitor tick while EnableLog is set, with averaged readings. The first call
	''' after NewLog checks the file name, writes a header only when the file does not exist yet,
	''' and clears the sums. Each call then adds to the sums, and every TicksPerLog calls one mean
	''' line is appended.
	''' </summary>
	Private Sub LogToFile(ByVal devnum As Integer, ByVal Volts As Double, ByVal Amps As Double, ByVal DegC As Integer)
		Dim tp As DateTime
		Dim meanVoltage, meanAmp As Double
		Dim meanDegC As Double
		Dim TimeStamp As String
		Dim period_secs As Integer
		Dim sw As StreamWriter
		Dim LogString As String
		Dim vals(4) As String

		If sysdev_list(devnum).NewLog Then
			tp = TimeOfDay
			' An empty name unchecks the log box, which through cb_Log_CheckedChanged clears
			' EnableLog; nothing is accumulated.
			If sysdev_list(devnum).TxtLogfileName.Length = 0 Then
				sysdev_list(devnum).cb_Log.Checked = False
				Exit Sub
			End If
			If Not File.Exists(sysdev_list(devnum).TxtLogfileName) Then
				sw = File.CreateText(sysdev_list(devnum).TxtLogfileName)
				TimeStamp = CType(tp, String)
				TimeStamp = TimeStamp.PadRight(25, " "c)
				TICK = TmrMonitor.Interval
				' The period is the number of ticks times the timer interval in milliseconds: 200
				' ticks at 100 ms gives 20 seconds.
				period_secs = CInt(sysdev_list(devnum).TicksPerLog * TICK / 1000)
				vals(0) = TimeStamp
				vals(1) = sysdev_list(devnum).TicksPerLog
				vals(2) = " times averaged, "
				vals(3) = period_secs
				vals(4) = "seconds period"
				TimeStamp = vals(0) & vals(1) & vals(2) & vals(3) & vals(4)
				sw.WriteLine(TimeStamp)
				sw.Flush()
				sw.Close()
			End If
			sysdev_list(devnum).NewLog = False
			sysdev_list(devnum).log_Volts = 0
			sysdev_list(devnum).log_Amps = 0
			sysdev_list(devnum).log_DegC = 0
		End If

		sysdev_list(devnum).log_Volts = sysdev_list(devnum).log_Volts + Volts
		sysdev_list(devnum).log_Amps = sysdev_list(devnum).log_Amps + Amps
		sysdev_list(devnum).log_DegC = sysdev_list(devnum).log_DegC + DegC

		' One line is written every TicksPerLog calls, with TicksPerLog below 1 every call; the sums
		' are divided by the tickcnt + 1 readings they hold.
		If sysdev_list(devnum).tickcnt < (sysdev_list(devnum).TicksPerLog - 1) Then
			sysdev_list(devnum).tickcnt = sysdev_list(devnum).tickcnt + 1
		Else
			' With TicksPerLog 200, this branch runs on the 200th call, when tickcnt is 199, so
			' each sum is divided by 200.
			meanVoltage = sysdev_list(devnum).log_Volts / (sysdev_list(devnum).tickcnt + 1)
			meanAmp = sysdev_list(devnum).log_Amps / (sysdev_list(devnum).tickcnt + 1)
			meanDegC = sysdev_list(devnum).log_DegC / (sysdev_list(devnum).tickcnt + 1)
			' Only the voltage and current means are written. The "#" patterns drop trailing zeros
			' and print nothing for a mean of exactly zero.
			LogString = String.Format("{0,10:#.##} {1,12:#.#########}", meanVoltage, meanAmp)

			LogLine(LogString, sysdev_list(devnum).TxtLogfileName)

			sysdev_list(devnum).tickcnt = 0
			sysdev_list(devnum).log_Volts = 0
			sysdev_list(devnum).log_Amps = 0
			sysdev_list(devnum).log_DegC = 0
		End If

	End Sub


#End Region

#Region "TIMER CONTROL and Monitor TICK"

	''' <summary>
	''' Keeps a moving average over the last METERTICKS readings for each device. The 2-D avg_*
	''' arrays hold the readings and sysdev holds their sums, so each tick swaps one old reading for
	''' a new one instead of summing again. metercnt is the shared slot index and is advanced once
	''' per tick by TmrMonitor_Tick.
	''' </summary>
	Private Sub CalcAverageMeterReadings(ByVal devnum As Integer, ByRef sysdev As DEVLIST, ByVal Volts As Double, ByVal Amps As Double, ByVal DegC As Double, ByRef out_Volts As Double, ByRef out_Amps As Double, ByRef out_DegC As Double)

		' metercnt -1 means not yet primed: every slot is filled with the current reading so that
		' the average equals it at once instead of rising from zero.
		If metercnt = -1 Then
			For i As Integer = 0 To METERTICKS - 1
				avg_Volts(devnum, i) = Volts
				avg_Amps(devnum, i) = Amps
				avg_DegC(devnum, i) = DegC
			Next i

			sysdev.avgVMeter = Volts * METERTICKS
			sysdev.avgIMeter = Amps * METERTICKS
			sysdev.avgTMeter = DegC * METERTICKS
		Else
			' The reading in slot metercnt leaves the sum and the new reading takes its place;
			' with four slots of 10 and a new 14, the sum goes from 40 to 44 and the mean is 11.
			sysdev.avgVMeter = sysdev.avgVMeter + Volts - avg_Volts(devnum, metercnt)
			sysdev.avgIMeter = sysdev.avgIMeter + Amps - avg_Amps(devnum, metercnt)
			sysdev.avgTMeter = sysdev.avgTMeter + DegC - avg_DegC(devnum, metercnt)

			avg_Volts(devnum, metercnt) = Volts
			avg_Amps(devnum, metercnt) = Amps
			avg_DegC(devnum, metercnt) = DegC
		End If

		out_Volts = sysdev.avgVMeter / METERTICKS
		out_Amps = sysdev.avgIMeter / METERTICKS
		out_DegC = sysdev.avgTMeter / METERTICKS

	End Sub

#Region "CORONA DETERMINATION AVERAGE"
	' Calculates a running average of the change of the reading over time.
	'
	' Parameter list:
	'     sysdev    ' device data that keeps the state between calls:
	'               '   - sysdev.det     cumulative corona average
	'               '   - sysdev.lasti   last reading (either Volts or Amps)
	'               '   - sysdev.lastdi1 last difference between readings
	'     i_or_v    ' current reading, either a Volts or Amps value
	Private Function detcorona(ByRef sysdev As DEVLIST, ByVal i_or_v As Double) As Double
		' Static keeps the value across calls. det moves one fifth of the way toward |smalldi| on
		' each call: from 0, with smalldi 0.5, det becomes 0.1.
		Static SINGT As Double = 5 ' averaging interval

		' Parameter check
		If i_or_v = 0 Then
			' A zero reading resets det and returns without storing lasti or lastdi1.
			sysdev.det = 0.0
			Return sysdev.det
		End If

		' Step 1
		If i_or_v = sysdev.lasti Then
			' An unchanged reading leaves det as it is, so it does not decay while the reading is
			' steady.
			Return sysdev.det
		End If

		Dim di As Double       'difference between current and last reading
		Dim smalldi As Double  'change of that difference since last time
		Dim delta As Double    'change in corona since last time
		Dim dil As Double
		Dim dih As Double

		' Step 2: Cap/momentum
		dih = i_or_v * 0.1
		dil = -dih
		di = i_or_v - sysdev.lasti
		' A change in the same direction as the last one counts as a steady ramp: smalldi is 0 and
		' det decays by one fifth, and di is stored without the cap.
		If (((di > 0) And (sysdev.lastdi1 > 0)) Or ((di < 0) And (sysdev.lastdi1 < 0))) Then
			smalldi = 0.0
		Else

			' Step 3
			If di > dih Then
				' For a positive reading of 100 the cap is ±10: di 30 after a lastdi1 of -5 is
				' capped to 10, smalldi 15 is capped to 10, and det rises from 0 to 2.
				di = dih
			ElseIf di < dil Then
				di = dil
			End If


			' Step 4
			smalldi = di - sysdev.lastdi1

			' Step 5
			If (smalldi) > dih Then
				smalldi = dih
			ElseIf smalldi < dil Then
				smalldi = dil
			End If
		End If

		' Step 6
		delta = Math.Abs(smalldi) - sysdev.det
		sysdev.det = sysdev.det + (delta / SINGT)

		sysdev.lasti = i_or_v
		sysdev.lastdi1 = di
		Return (sysdev.det)
	End Function
#End Region
	''' <summary>
	''' For each valid slot with metering enabled, it reads volts, amps and temperature, averages
	''' them, shows the averages and either logs them or keeps the log reset. It then updates the
	''' corona bar for enabled accelerators and finally advances the shared ring index.
	''' </summary>
	Private Sub TmrMonitor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMonitor.Tick

		Dim Volts, Amps, DegC, avgVolts, avgAmps, avgDegC As Double
		Dim devconfig As c3600.DEV_CONFIG = New c3600.DEV_CONFIG
		Dim devnum As Integer
		Dim coronad As Integer


		For devnum = 0 To 15
			' valid is an Integer, and a nonzero value counts as True because Option Strict is
			' Off.
			If sysdev_list(devnum).valid Then
				If sysdev_list(devnum).cb_meteren.Checked Then
					devconfig = sysdev_list(devnum).dev

					c3600.C3600_GetMeter(sysid, devconfig.devtype, devconfig.type_index, c3600.METER_V, Volts, 0, c3600.INFINITE_WAIT)
					c3600.C3600_GetMeter(sysid, devconfig.devtype, devconfig.type_index, c3600.METER_I, Amps, 0, c3600.INFINITE_WAIT)
					c3600.C3600_GetMeter(sysid, devconfig.devtype, devconfig.type_index, c3600.METER_T, DegC, 0, c3600.INFINITE_WAIT)

					CalcAverageMeterReadings(devnum, sysdev_list(devnum), Volts, Amps, DegC, avgVolts, avgAmps, avgDegC)

					If sysdev_list(devnum).dev.setpoint_type = c3600.SIGTYPE.VOLTS Then
						' Devices with a volts setpoint show current in µA, matching the "uA" unit
						' label set in OpenSystem; logged current is scaled the same way.
						avgAmps = avgAmps * 1000000.0
					End If

					sysdev_list(devnum).LblVMeter.Text = LimitText(avgVolts.ToString())
					sysdev_list(devnum).LblIMeter.Text = LimitText(avgAmps.ToString())
					sysdev_list(devnum).LblTMeter.Text = LimitText(avgDegC.ToString())

					If sysdev_list(devnum).EnableLog Then
						LogToFile(devnum, avgVolts, avgAmps, avgDegC)
					Else
						' While logging is off, the log stays ready to restart with fresh sums and
						' a possible header.
						sysdev_list(devnum).NewLog = True
						sysdev_list(devnum).tickcnt = 0
					End If

				End If

				' Corona indication for enabled accelerator outputs, from this device's own readings
				If sysdev_list(devnum).cb_meteren.Checked And devconfig.devtype = c3600.DEVTYPE.ACCELERATOR And sysdev_list(devnum).cb_outen.Checked Then
					' Corona uses this tick's raw reading, not the average; the result is scaled
					' by 100 for volts or 1e9 for amps and clamped to 0–1000 before it is assigned
					' to the progress bar.
					If CORONA_BY_VOLTAGE Then
						coronad = CInt(detcorona(sysdev_list(devnum), Volts) * 100)
					Else
						coronad = CInt(detcorona(sysdev_list(devnum), Amps) * 1000000000)
					End If
					coronad = Math.Max(0, coronad)
					coronad = Math.Min(1000, coronad)
					If devconfig.type_index = 0 Then
						' type_index 0 drives the first bar; any other index drives the second.
						pb_Corona_A_0.Value = coronad
					Else
						pb_Corona_A_1.Value = coronad
					End If
				End If

			End If
		Next devnum

		' After priming, metercnt goes from -1 to 0 and then to 1, so the next tick overwrites
		' slot 1; the index wraps to 0 on reaching METERTICKS.
		If metercnt = -1 Then
			metercnt = 0
		End If

		metercnt = metercnt + 1
		If metercnt >= METERTICKS Then
			metercnt = 0
		End If

	End Sub
#End Region

	''' <summary>
	''' The getter returns the raw scroll value. The setter raises negative values to 0 and raises
	''' init around the assignment, so the ValueChanged handler updates the label without starting
	''' TmrScrollIdle. init is a counter, so nested setters still work.
	''' </summary>
	Private Property SetpointScrollValue(ByVal devnum As Integer) As Integer
		Get
			Return sysdev_list(devnum).sb_setpoint.Value
		End Get

		Set(ByVal value As Integer)
			' With AMP2SCROLL_BAR_RANGE at 1000, for example, a scroll value of 2500 would show as
			' 2.5 amps on the label.
			init = init + 1
			If value < 0 Then value = 0
			sysdev_list(devnum).sb_setpoint.Value = value
			init = init - 1

			' AMPS need to be brought into range
			sysdev_list(devnum).LblSetpoint.Text = IIf(sysdev_list(devnum).dev.setpoint_type = c3600.SIGTYPE.AMPS, value / AMP2SCROLL_BAR_RANGE, value).ToString
		End Set
	End Property

	''' <summary>
	''' One handler serves all six setpoint scroll bars and shows the value as a setpoint, dividing
	''' amp values back by AMP2SCROLL_BAR_RANGE.
	''' </summary>
	Private Sub SetpointScrollChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrollSetpoint_A_0.ValueChanged, _
	scrollSetpoint_A_1.ValueChanged, scrollSetpoint_B_0.ValueChanged, scrollSetpoint_B_1.ValueChanged, scrollSetpoint_F_0.ValueChanged, scrollSetpoint_F_1.ValueChanged
		Dim devnum As Integer
		Dim setpt As Double

		devnum = FindDevice(sender.name)
		' timer_devnum is a single shared value, so moving another scroll bar before the idle
		' timer fires replaces the device it refers to.
		timer_devnum = devnum

		setpt = sysdev_list(devnum).sb_setpoint.Value

		If sysdev_list(devnum).dev.setpoint_type = c3600.SIGTYPE.AMPS Then setpt = setpt / AMP2SCROLL_BAR_RANGE
		sysdev_list(devnum).LblSetpoint.Text = setpt.ToString

		If init = 0 Then 'to prevent an infinite loop, dont write setpoint while initing from config
			TmrScrollIdle.Start()
		End If

	End Sub

End Class
