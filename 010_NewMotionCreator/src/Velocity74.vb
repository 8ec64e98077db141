' Shows a live, signed velocity trace for the chosen axis of a PCI-8174 card on AxDChart1. Load
' sets a symmetric Y range from Operate74a's per-axis limits and the caption, then sets
' IsInitializing, which gates the timer, click and close handlers. Every Timer1 tick converts the
' speed text on Operate74's default form, multiplies it by the axis move direction and plots it.
' Clicking the chart clears it and reapplies the range, and closing restores Operate74a's show
' button caption.
Option Strict Off
Option Explicit On
Partial Friend Class Velocity74
	Inherits System.Windows.Forms.Form
    Private m_IsInitializing As Boolean = False
    Private Shared m_vb6FormDefInstance As Velocity74
    Private Shared m_InitializingDefInstance As Boolean
    <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.AsAny)> Public data As Object

    Public Sub New()
        ' The default slot is claimed only by an instance created while it is empty; later
        ' instances do not replace it.
        If m_vb6FormDefInstance Is Nothing Then
            ' Set only during the DefInstance getter's construction, so the form built there
            ' records itself.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Otherwise the instance is kept as default only when this form declares the entry
                ' point; errors from the reflection lookup are ignored and leave the slot empty.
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

    Public Shared Property DefInstance() As Velocity74
        Get
            ' Disposal counts as absent, so after the window closes the getter creates a new form
            ' with IsInitializing False until Load sets it.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Velocity74()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As Velocity74)
            ' Setting Nothing forces the next read to construct a new form.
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

        ' Empties the chart and applies the Load range again, so a click starts a fresh trace.
        AxDChart1.ClearPlots()
        ' Flag 0 uses the single-axis maximum move speed as the bound, otherwise Speed_range; Abs
        ' makes it symmetric, e.g. -500 yields 500 to -500.
        If Operate74a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            AxDChart1.YAxis.Maximum = System.Math.Abs(Operate74a.Single_axis_move_speed_max(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = System.Math.Abs(Operate74a.Single_axis_move_speed_max(intChoiceAxisNo)) * -1
        Else
            AxDChart1.YAxis.Maximum = System.Math.Abs(Operate74a.Speed_range(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = System.Math.Abs(Operate74a.Speed_range(intChoiceAxisNo)) * -1
        End If
    End Sub

    Private Sub Velocity74_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Operate74a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            AxDChart1.YAxis.Maximum = System.Math.Abs(Operate74a.Single_axis_move_speed_max(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = System.Math.Abs(Operate74a.Single_axis_move_speed_max(intChoiceAxisNo)) * -1
        Else
            AxDChart1.YAxis.Maximum = System.Math.Abs(Operate74a.Speed_range(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = System.Math.Abs(Operate74a.Speed_range(intChoiceAxisNo)) * -1
        End If

        ' Str adds a leading space to non-negative numbers, so axis 3 shows as " 3".
        DefInstance.Text = "PCI-8174 Card Number = " & Str(intChoiceCardNo) & "      Axis Number = " & Str(intChoiceAxisNo)

        ' Last step, so the gated handlers stay idle until the axis range and caption exist.
        DefInstance.IsInitializing = True
    End Sub

    Private Sub Velocity74_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        If Not DefInstance.IsInitializing Then Exit Sub
        Operate74a.CMD_Show_Vel.Text = "Show Curve"
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        If Not DefInstance.IsInitializing Then Exit Sub
        ' CDbl raises an error on non-numeric text; the direction sets the sign, e.g. text 800
        ' with direction 1 passes 800 to PlotChart.
        data = CDbl(Operate74.DefInstance.Show_Vel.Text) * Operate74a.move_direction(intChoiceAxisNo)
        AxDChart1.PlotChart(data)
    End Sub
End Class
