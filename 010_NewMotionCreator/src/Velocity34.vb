' Plots the velocity of the axis in intChoiceAxisNo as a running chart for a PCI-8134 card. Load
' sets the chart's Y range to plus and minus the absolute MP_Max_vel of that axis, titles the
' window, and then sets IsInitializing. Timer1 and the click and close handlers do nothing until
' that flag is set. Each tick reads the velocity shown on the Operate34 screen, applies the axis's
' move direction, and plots the result.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Velocity34
    Inherits System.Windows.Forms.Form
    Private Shared m_vb6FormDefInstance As Velocity34
    Private Shared m_InitializingDefInstance As Boolean
    Private m_IsInitializing As Boolean = False
    ''' <summary>
    ''' The latest sample, a Double boxed as an Object before PlotChart receives it.
    ''' </summary>
    <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.AsAny)> Public data As Object

    ''' <summary>
    ''' Unlike the configuration forms, this constructor never registers itself; only the
    ''' DefInstance getter stores the form it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As Velocity34
        Get
            ' A missing or disposed form is replaced, so the chart can be opened again after
            ' closing.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Velocity34
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Velocity34)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

    'UPGRADE_WARNING: Event AxDChart1.ClickEvent may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub AxDChart1_ClickEvent(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles AxDChart1.ClickEvent
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Clicking clears the plot and reapplies the range, which picks up any new MP_Max_vel. For
        ' a value of -5000, the axis runs from -5000 to 5000.
        AxDChart1.ClearPlots()
        ' 8134 可变速度
        AxDChart1.YAxis.Maximum = Math.Abs(Operate34a.MP_Max_vel(intChoiceAxisNo))
        AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate34a.MP_Max_vel(intChoiceAxisNo))
    End Sub

    Private Sub Velocity34_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        AxDChart1.YAxis.Maximum = Math.Abs(Operate34a.MP_Max_vel(intChoiceAxisNo))
        AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate34a.MP_Max_vel(intChoiceAxisNo))
        ' Str pads each number with a leading space, so card 0 and axis 2 give "Card Number =  0"
        ' and "Axis Number =  2".
        DefInstance.Text = "PCI-8134 Card Number = " & Str(intChoiceCardNo) & "      Axis Number = " & Str(intChoiceAxisNo)
        DefInstance.IsInitializing = True
    End Sub

    Private Sub Velocity34_Closed(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Resets the caption of the button on Operate34a that toggles this chart.
        Operate34a.CMD_Show_Vel.Text = "Show Curve"
    End Sub

    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not DefInstance.IsInitializing Then Exit Sub
        ' move_direction sets the sign of the plotted value. For example, a shown speed of 1200
        ' with a direction of -1 plots -1200.
        data = CDbl(Operate34.DefInstance.Show_Vel.Text) * Operate34a.move_direction(intChoiceAxisNo)
        AxDChart1.PlotChart(data)
    End Sub
End Class
