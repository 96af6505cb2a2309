''' <summary>
''' A dialog for choosing a log file: OK and Cancel set DialogResult before closing so the caller
''' can read the choice. When the picked file already exists, the user chooses to clear it, append
''' to it or abort; only clearing or appending writes the path into TxtLogfileName, so aborting
''' leaves the earlier name in place.
''' </summary>
Public Class setup_log


    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnLogfileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogfileName.Click
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Filter = "Log files (*.log)|*.log|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True
        ' Turned off so a new log file name that does not exist yet can be entered.
        openFileDialog1.CheckFileExists = False

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then


            If System.IO.File.Exists(openFileDialog1.FileName) Then
                Dim result As MsgBoxResult


                ' Button3 makes Cancel the default, so pressing Enter never clears the file.
                result = MessageBox.Show("Yes to Clear the file before logging." & vbCrLf & "No to append to the end of the file." & vbCrLf & "Cancel to abort logging.", "File Exists", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)

                If result = MsgBoxResult.Yes Then
                    TxtLogfileName.Text = openFileDialog1.FileName
                    ' Deleting the existing file here means logging later starts on an empty file.
                    System.IO.File.Delete(openFileDialog1.FileName)
                End If
                If result = MsgBoxResult.No Then
                    TxtLogfileName.Text = openFileDialog1.FileName
                End If

            Else
                TxtLogfileName.Text = openFileDialog1.FileName

            End If
        End If

    End Sub
End Class

''' <summary>
''' One slot per supply, tying its device config to its scroll bar, checkboxes and labels, plus
''' meter averages and logging state; setpoint routines skip slots whose valid is 0.
''' </summary>
Friend Structure DEVLIST
    Public valid As Int32           'dev exists (valid = 1)
    Public dev As c3600.DEV_CONFIG
    Public sb_setpoint As HScrollBar
    Public cb_outen As CheckBox
    Public cb_meteren As CheckBox
    Public LblSetpoint As Label
    Public LblVMeter As Label
    Public LblIMeter As Label
    Public LblTMeter As Label

    Public avgVMeter As Double
    Public avgIMeter As Double
    Public avgTMeter As Double
    Public lasti As Double
    Public lastdi1 As Double
    Public det As Double

    Public cb_Log As CheckBox
    Public EnableLog As Boolean
    Public TxtLogfileName As String
    Public TicksPerLog As Int32

    Public NewLog As Boolean

    Public log_Volts As Double
    Public log_Amps As Double
    Public log_DegC As Double

    Public tickcnt As Int32
End Structure
