<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Demo_3604_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls and their WithEvents handlers are only wired up once this runs, so no control field
    ''' may be used before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form dispose run even if disposing the component
        ' container throws.
        Try
            ' The container is only disposed on an explicit Dispose call, not from a finalizer. It
            ' can be Nothing when the designer added no components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variables & Constants"

    ' =============================================
    '         Constants, Enums, and Globals
    ' =============================================

    Const APP_VERSION_MAJOR As Integer = 1
    Const APP_VERSION_MINOR As Integer = 3
    Const APP_VERSION_BUILD As Integer = 0

    Const sysid As Integer = 0 ' sysid default for 3600

    ''' <summary>
    ''' These are created with the form, so they already hold instances before any event handler
    ''' runs.
    ''' </summary>
    Dim sysinfo As c3600.SYS_INFO = New c3600.SYS_INFO()
    Dim syscfg As c3600.SYS_CONFIG = New c3600.SYS_CONFIG()
    Dim is_valid_syscfg As Integer
    Const DEVLIST_MAX As Integer = 16
    ''' <summary>
    ''' The upper bound is inclusive, so this holds 17 entries, indices 0 through 16.
    ''' </summary>
    Dim sysdev_list(DEVLIST_MAX) As DEVLIST

    Dim AMP2SCROLL_BAR_RANGE As Integer = 10000

    ''' <summary>
    ''' This must stay declared above the avg_ arrays. Field initializers run in textual order, so
    ''' if it moved below them it would still be 0 when they are sized, and each array would get one
    ''' column instead of 26.
    ''' </summary>
    Dim METERTICKS As Integer = 25
    Dim metercnt As Integer = -1

    ''' <summary>
    ''' VB array bounds are inclusive, so each buffer is 17 by 26 (0..DEVLIST_MAX, 0..METERTICKS).
    ''' Both sizes are read once, when the form is created; changing METERTICKS later does not
    ''' resize these arrays.
    ''' </summary>
    Dim avg_Volts(DEVLIST_MAX, METERTICKS) As Double
    Dim avg_Amps(DEVLIST_MAX, METERTICKS) As Double
    Dim avg_DegC(DEVLIST_MAX, METERTICKS) As Double

    Dim init As Integer = 0 ' initialization flag
    Const SETPOINT_BITS As Integer = 24
    Const METER_BITS As Integer = 23
    Const FINE_ADJUST_BITS As Integer = 16
    ''' <summary>
    ''' The index selects the unit text: 0 gives "V" and 1 gives "A". Any other index throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim SETPOINT_UNITS() As String = {"V", "A"}
    Const CAL_HI_FACTOR As Double = 0.9
    Const CAL_LO_FACTOR As Double = 0.4

#End Region

    Dim TICK As Integer = 100   ' serial protocol tick count

    Dim CORONA_BY_VOLTAGE As Integer = 0  ' decides if corona graphs are done by displaying current or voltage meters.  0 = by A meters, 1 = by V meters


End Class
