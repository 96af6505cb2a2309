Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shows the program's main form on a simulated system written to a temporary file named by
''' C3600_SYSTEM, and closes it again, which closes the library.
''' </summary>
Friend Class Harness
    Implements IDisposable

    ' devtype type_index setpoint_type max_volts max_amps devaddr fwversion load_ohms ripple
    ' setpoint enable, as in stubs/c3600/system.txt
    Public Const TwoClusters As String =
        "2 OD3604 SN36040001" & vbLf &
        "2 0 0 30000 0.001 0 0x0110 1e8 0 1500 1" & vbLf &
        "3 0 0 2000 0.002 2 0x0120 1e6 0 0 0" & vbLf &
        "5 0 1 10 5 4 0x0130 1.5 0 2.5 1" & vbLf &
        "0 1 0 0 0 6 0x0000 1 0 0 0" & vbLf &
        "2 1 0 30000 0.001 8 0x0210 1e8 0 0 0" & vbLf &
        "3 1 0 2000 0.002 10 0x0220 1e6 0 0 0" & vbLf &
        "5 1 1 10 5 12 0x0230 1.5 0 0 0" & vbLf &
        "0 3 0 0 0 14 0x0000 1 0 0 0" & vbLf

    Public ReadOnly Form As Demo_3604_2.Demo_3604_2
    Private ReadOnly systemFile As String = Path.GetTempFileName()
    ' Presses away a message box that no test answers, so that an unexpected one fails its test
    ' instead of hanging the run.
    Private WithEvents Guard As New Timer With {.Interval = 5000}

    ''' <summary>With systemText Nothing, C3600_SYSTEM is left unset.</summary>
    Public Sub New(Optional systemText As String = TwoClusters)
        File.WriteAllText(systemFile, systemText)
        Environment.SetEnvironmentVariable("C3600_SYSTEM", If(systemText Is Nothing, Nothing, systemFile))
        Form = New Demo_3604_2.Demo_3604_2()
        Form.Show()
        Application.DoEvents()
        Guard.Start()
    End Sub

    Private Sub Guard_Tick(sender As Object, e As EventArgs) Handles Guard.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.GetType().Name = "MessageBoxForm").ToList()
            f.Controls.OfType(Of Button)().First().PerformClick()
        Next
    End Sub

    Public Sub Open()
        Form.BtnOpenCloseSys.PerformClick()
        Application.DoEvents()
    End Sub

    Public Sub PumpUntil(condition As Func(Of Boolean), Optional milliseconds As Integer = 3000)
        Dim watch = Stopwatch.StartNew()
        Do Until condition() OrElse watch.ElapsedMilliseconds > milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Pump(milliseconds As Integer)
        PumpUntil(Function() False, milliseconds)
    End Sub

    ''' <summary>The supply's setpoint and enable for one device, read through the program's declarations.</summary>
    Public Shared Function Output(devtype As Demo_3604_2.c3600.DEVTYPE, index As Integer) As Tuple(Of Double, Integer)
        Dim data As Double, rawdata, enable As Integer
        Assert.Equal(0, Demo_3604_2.c3600.C3600_GetOutput(0, devtype, index, data, rawdata, enable, -1))
        Return Tuple.Create(data, enable)
    End Function

    Public Function Field(name As String) As Object
        Return GetType(Demo_3604_2.Demo_3604_2).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    ''' <summary>Calls a private member of the form; ByRef arguments come back in args.</summary>
    Public Function CallPrivate(name As String, ParamArray args() As Object) As Object
        Return GetType(Demo_3604_2.Demo_3604_2).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, args)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Guard.Dispose()
        Form.Close()
        Form.Dispose()
        Application.DoEvents()
        File.Delete(systemFile)
    End Sub
End Class

''' <summary>
''' Answers the next message box or setup_log dialog that opens by pressing one of its buttons, as a
''' user would, and keeps the message box's text.
''' </summary>
Friend Class DialogAnswer
    Private WithEvents Poll As New Timer With {.Interval = 50}
    Private ReadOnly button As String
    Private ReadOnly fill As Action(Of Demo_3604_2.setup_log)
    Public Text As String

    Public Sub New(button As String, Optional fill As Action(Of Demo_3604_2.setup_log) = Nothing)
        Me.button = button
        Me.fill = fill
        Poll.Start()
    End Sub

    Private Sub Poll_Tick(sender As Object, e As EventArgs) Handles Poll.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim log = TryCast(f, Demo_3604_2.setup_log)
            If log IsNot Nothing Then
                Poll.Stop()
                If fill IsNot Nothing Then fill(log)
                Dim pressed As Button = If(button = "OK", log.btn_OK, log.btn_Cancel)
                pressed.PerformClick()
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                Poll.Stop()
                Text = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
            End If
        Next
    End Sub
End Class
