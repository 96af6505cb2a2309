' Runs a Windows Forms panel that opens the c3600 API when the form loads and closes it when the
' form closes. Loading lists the machine's serial ports, marks all 16 sysdev_list slots invalid,
' and disables the six channel groups and two corona groups. EnableGui switches the form between
' its open and closed states, and FindDevice maps a control's name back to the device slot that
' owns it.
Imports System.io
Imports System.Threading
Imports System.Math
Imports System.Runtime.InteropServices
Partial Public Class Demo_3604_2
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkOutputEnable_B_1 As System.Windows.Forms.CheckBox
    Friend WithEvents scrollSetpoint_B_1 As System.Windows.Forms.HScrollBar
    Friend WithEvents chkMeterScan_B_1 As System.Windows.Forms.CheckBox
    Friend WithEvents LblVMeter_B_1 As System.Windows.Forms.Label
    Friend WithEvents Grp_A_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ChkValidDevConfig_A_1 As System.Windows.Forms.CheckBox
    Friend WithEvents LblTMeter_A_1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LblSetpoint_A_1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblIMeterUnits_A_1 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblIMeter_A_1 As System.Windows.Forms.Label
    Friend WithEvents chkOutputEnable_A_1 As System.Windows.Forms.CheckBox
    Friend WithEvents scrollSetpoint_A_1 As System.Windows.Forms.HScrollBar
    Friend WithEvents chkMeterScan_A_1 As System.Windows.Forms.CheckBox
    Friend WithEvents LblVMeter_A_1 As System.Windows.Forms.Label
    Friend WithEvents Grp_F_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ChkValidDevConfig_F_1 As System.Windows.Forms.CheckBox
    Friend WithEvents LblTMeter_F_1 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LblSetpoint_F_1 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LblIMeterUnits_F_1 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LblIMeter_F_1 As System.Windows.Forms.Label
    Friend WithEvents chkOutputEnable_F_1 As System.Windows.Forms.CheckBox
    Friend WithEvents scrollSetpoint_F_1 As System.Windows.Forms.HScrollBar
    Friend WithEvents chkMeterScan_F_1 As System.Windows.Forms.CheckBox
    Friend WithEvents LblVMeter_F_1 As System.Windows.Forms.Label
    Friend WithEvents Grp_Corona_A_0 As System.Windows.Forms.GroupBox
    Friend WithEvents pb_Corona_A_0 As System.Windows.Forms.ProgressBar
    Friend WithEvents Grp_Corona_A_1 As System.Windows.Forms.GroupBox
    Friend WithEvents pb_Corona_A_1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cb_Log_A_0 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Log_F_1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Log_B_1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Log_A_1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Log_F_0 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Log_B_0 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Handed to C3600_ApiOpen when the form loads.
    ''' </summary>
    Dim ApiVersion As Integer

    ''' <summary>
    ''' Paints a button yellow and repaints it at once while active; deactivating restores the
    ''' colour saved by the most recent activation.
    ''' </summary>
    Private Sub ActiveButton(ByVal btn As Button, ByVal active As Boolean)
        ' Static, so one saved colour is shared by every call and every button; activating two
        ' buttons before releasing either restores both to the second button's original colour.
        Static cl As Color
        If active Then
            cl = btn.BackColor
            btn.BackColor = System.Drawing.Color.Yellow
            btn.Refresh()
        Else
            btn.BackColor = cl
        End If
    End Sub
    ''' <summary>
    ''' Returns strings shorter than 7 characters unchanged; longer ones are parsed with Val, scaled
    ''' by 1.000001, and cut to 7 characters, e.g. "3.14159265" becomes 3.14159579… and then
    ''' "3.14159".
    ''' </summary>
    Private Function LimitText(ByVal t As String) As String
        If (Len(t) < 7) Then
            LimitText = t
        Else
            ' Val reads only the leading numeric part, so non-numeric text yields "0".
            Dim s As String = (Val(t) * 1.000001).ToString()
            If s.Length > 7 Then s = s.Substring(0, 7)
            LimitText = s
        End If
    End Function
    ''' <summary>
    ''' Returns the last len characters; len must lie between 0 and s.Length or Substring throws.
    ''' </summary>
    Private Function RightString(ByVal s As String, ByVal len As Integer) As String
        Return s.Substring(s.Length() - len, len)
    End Function
    ''' <summary>
    ''' Linear scan of the 16 slots returning the first valid one that owns a control with this
    ''' name, or -1 when none does; the name is only read despite ByRef.
    ''' </summary>
    Private Function FindDevice(ByRef WinCtrlName As String) As Integer
        Dim i As Integer
        For i = 0 To 15
            If (sysdev_list(i).valid) Then
                ' Or does not short-circuit, so all four controls of a valid slot must exist
                ' before this comparison runs.
                If (sysdev_list(i).sb_setpoint.Name = WinCtrlName Or sysdev_list(i).cb_meteren.Name = WinCtrlName Or sysdev_list(i).cb_outen.Name = WinCtrlName Or sysdev_list(i).cb_Log.Name = WinCtrlName) Then
                    Return i
                End If
            End If
        Next
        Return -1
    End Function
    Private Sub Demo_3604_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Fixes the client area at 430 by 480 pixels.
        Me.ClientSize = New System.Drawing.Size(430, 480)
        c3600.C3600_ApiOpen(ApiVersion)


        For Each sp As String In My.Computer.Ports.SerialPortNames
            ComPortList.Items.Add(sp)
        Next
        ' The first port is preselected only when at least one exists; otherwise the list stays
        ' empty with no selection.
        If (ComPortList.Items.Count > 0) Then
            ComPortList.SelectedIndex = 0
        End If

        ' Clearing every slot keeps FindDevice from matching any control until slots are filled.
        For i = 0 To 15
            sysdev_list(i).valid = 0
        Next

        Grp_A_0.Enabled = False
        Grp_A_1.Enabled = False
        Grp_B_0.Enabled = False
        Grp_B_1.Enabled = False
        Grp_F_0.Enabled = False
        Grp_F_1.Enabled = False

        'corona stuff
        pb_Corona_A_0.Value = 0
        pb_Corona_A_1.Value = 0
        Grp_Corona_A_0.Enabled = False
        Grp_Corona_A_1.Enabled = False
    End Sub

    Private Sub Demo_3604_2_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Pairs with C3600_ApiOpen in the Load handler.
        c3600.C3600_ApiClose()

    End Sub

    ''' <summary>
    ''' Toggles the form between open and closed states; the COM port list is enabled only while
    ''' closed, so the port cannot change while the monitor timer runs.
    ''' </summary>
    Private Sub EnableGui(ByVal enable As Boolean)
        PnlSystem.Enabled = enable
        BtnResetSystem.Enabled = enable
        ComPortList.Enabled = Not enable
        BtnOpenCloseSys.Text = IIf(enable, "Close", "Open")
        TmrMonitor.Enabled = enable
        ' Only the disabling path touches the channel and corona groups; enabling leaves them as
        ' they are.
        If Not enable Then
            Grp_A_0.Enabled = False
            Grp_A_1.Enabled = False
            Grp_B_0.Enabled = False
            Grp_B_1.Enabled = False
            Grp_F_0.Enabled = False
            Grp_F_1.Enabled = False
            pb_Corona_A_0.Value = 0
            pb_Corona_A_1.Value = 0
            Grp_Corona_A_0.Enabled = False
            Grp_Corona_A_1.Enabled = False
        End If
    End Sub

End Class
