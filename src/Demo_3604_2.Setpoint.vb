Imports System.Threading
Imports Microsoft.Win32.SafeHandles


Partial Public Class Demo_3604_2
  Inherits System.Windows.Forms.Form

  Private timer_devnum As Int32

  Private Sub ProgramSetpoint(ByVal devnum As Int32)
    ' when the timer goes off, program the setpoint
    Dim setpoint_type As c3600.DEVTYPE
    Dim errcode As Int32
    Dim enable As Int32
    Dim setpoint As Double
    Dim type_index As Int32

    ' A valid value of 0 means no device in this slot, so nothing is sent.
    If sysdev_list(devnum).valid = 0 Then Exit Sub

    '
    ' SetOutput will program the desired output supply setpoint
    '
    setpoint_type = sysdev_list(devnum).dev.devtype
    type_index = sysdev_list(devnum).dev.type_index
    setpoint = sysdev_list(devnum).sb_setpoint.Value
    ' Converting Checked to Int32 gives -1 when on and 0 when off.
    enable = CType(sysdev_list(devnum).cb_outen.Checked, Int32)
    If (sysdev_list(devnum).dev.setpoint_type = c3600.SIGTYPE.AMPS) Then
      ' Amp setpoints are held on the scroll bar in scaled units. For example, with a range of
      ' 1000, a bar value of 2500 sends 2.5.
      setpoint = setpoint / AMP2SCROLL_BAR_RANGE
    End If

    errcode = c3600.C3600_SetOutput(sysid, setpoint_type, type_index, setpoint, enable, c3600.INFINITE_WAIT)
    If errcode <> 0 Then MsgBox("Error setting output: (" & CStr(errcode) & ") " & Runtime.InteropServices.Marshal.PtrToStringAnsi(c3600.C3600_GetErrorString(errcode)), MsgBoxStyle.Exclamation, "Error")

  End Sub

  Private Sub ReadDevSetpoint(ByVal devnum As Int32)
    ' show the supply's present setpoint and output state on the slot's controls
    Dim errcode As Int32
    Dim data As Double
    Dim rawdata As Int32
    Dim enable As Int32

    If sysdev_list(devnum).valid = 0 Then Exit Sub

    errcode = c3600.C3600_GetOutput(sysid, sysdev_list(devnum).dev.devtype, sysdev_list(devnum).dev.type_index, data, rawdata, enable, c3600.INFINITE_WAIT)

    ' init keeps chkOutputEnableChanged from sending the state straight back.
    init = init + 1
    sysdev_list(devnum).cb_outen.Checked = (enable <> 0)
    init = init - 1

    If (sysdev_list(devnum).dev.setpoint_type = c3600.SIGTYPE.AMPS) Then
      data = data * AMP2SCROLL_BAR_RANGE
    End If
    SetpointScrollValue(devnum) = CInt(data)

  End Sub

  Private Sub TmrScrollIdle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrScrollIdle.Tick
    '
    ' This timer pops when the scroll bar goes forever idle after being pushed.  This gives
    ' us 'push down' style.  Otherwise we hammer the supply every Scroll callback, and worse,
    ' the voltage might glitch as you move the scroll bar slowly because the higher resolution
    ' of the device word length exceeds the scrollbar resolution.
    '
    TmrScrollIdle.Stop()
    ' Only the device whose slider last moved is programmed.
    ProgramSetpoint(timer_devnum)
  End Sub


  Private Sub chkOutputEnableChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOutputEnable_A_0.CheckedChanged, chkOutputEnable_B_0.CheckedChanged, chkOutputEnable_F_0.CheckedChanged, chkOutputEnable_B_1.CheckedChanged, chkOutputEnable_A_1.CheckedChanged, chkOutputEnable_F_1.CheckedChanged
    Dim devnum As Int32
    ' when the checkbox is clicked, program the setpoint/mode
    devnum = FindDevice(sender.name)
    ' While init is nonzero, checkbox changes send nothing to the supply.
    If init = 0 Then
      Call ProgramSetpoint(devnum)
    End If

  End Sub

End Class
