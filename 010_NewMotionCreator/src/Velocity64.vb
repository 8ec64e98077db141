' Shows a live, signed velocity trace for the chosen axis of a PCI-8164 card on AxDChart1. Load
' sizes the Y axis symmetrically from Operate64a's per-axis limits, sets the caption, and only
' then sets IsInitializing, the flag every other handler checks before acting. Each Timer1 tick
' takes the speed text on Operate64's default form, signs it by the axis move direction and plots
' it. A chart click clears the trace and reapplies the range, and closing resets Operate64a's show
' button caption.
Option Strict Off
Option Explicit On
Partial Friend Class Velocity64
    Inherits System.Windows.Forms.Form
    Private Shared m_vb6FormDefInstance As Velocity64
    Private Shared m_InitializingDefInstance As Boolean
    Private m_IsInitializing As Boolean = False
    <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.AsAny)> Public data As Object

    Public Sub New()
        ' Only an instance built while the slot is empty can claim it, so later instances leave
        ' the shared default alone.
        If m_vb6FormDefInstance Is Nothing Then
            ' True only while the DefInstance getter is constructing, so that new instance
            ' registers itself here.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Outside the getter, an instance becomes the default only if this form declares
                ' the program entry point; any exception from the lookup is swallowed and the slot
                ' stays empty.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As Velocity64
        Get
            ' A disposed form is replaced, so reading DefInstance after the window closed yields a
            ' fresh form whose IsInitializing is False until its Load runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Velocity64()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As Velocity64)
            ' Assigning Nothing makes the next read build a new form.
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

    Private Sub AxDChart1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AxDChart1.ClickEvent
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Clears the trace and restores the same Y range Load applied, so a click restarts
        ' plotting on an empty chart.
        AxDChart1.ClearPlots()
        ' A zero flag bounds the axis by the single-axis maximum move speed, any other value by
        ' Speed_range; Abs keeps it symmetric, e.g. a stored -2000 gives 2000 to -2000.
        If Operate64a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            AxDChart1.YAxis.Maximum = System.Math.Abs(Operate64a.Single_axis_move_speed_max(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = System.Math.Abs(Operate64a.Single_axis_move_speed_max(intChoiceAxisNo)) * -1
        Else
            AxDChart1.YAxis.Maximum = System.Math.Abs(Operate64a.Speed_range(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = System.Math.Abs(Operate64a.Speed_range(intChoiceAxisNo)) * -1
        End If
    End Sub

    Private Sub Velocity64_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Operate64a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            AxDChart1.YAxis.Maximum = System.Math.Abs(Operate64a.Single_axis_move_speed_max(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = System.Math.Abs(Operate64a.Single_axis_move_speed_max(intChoiceAxisNo)) * -1
        Else
            AxDChart1.YAxis.Maximum = System.Math.Abs(Operate64a.Speed_range(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = System.Math.Abs(Operate64a.Speed_range(intChoiceAxisNo)) * -1
        End If

        ' Str puts a leading space before non-negative numbers, so card 0 appears as " 0".
        DefInstance.Text = "PCI-8164 Card Number = " & Str(intChoiceCardNo) & "      Axis Number = " & Str(intChoiceAxisNo)

        ' Set last, so ticks, clicks and close do nothing until the range and caption are in
        ' place.
        DefInstance.IsInitializing = True

    End Sub

    Private Sub Velocity64_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        If Not DefInstance.IsInitializing Then Exit Sub
        Operate64a.CMD_Show_Vel.Text = "Show Curve"
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        If Not DefInstance.IsInitializing Then Exit Sub
        ' CDbl throws if the shown text is not numeric; the direction signs the value, e.g. text
        ' 1500 with direction -1 passes -1500 to PlotChart.
        data = CDbl(Operate64.DefInstance.Show_Vel.Text) * Operate64a.move_direction(intChoiceAxisNo)
        AxDChart1.PlotChart(data)
    End Sub
End Class
