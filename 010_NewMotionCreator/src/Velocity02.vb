' Shows a live velocity chart for the axis intChoiceAxisNo of the PCI-8102 card intChoiceCardNo.
' Load scales the chart's Y axis from Operate02a's settings, sets the title and only then sets
' IsInitializing, which gates the click, close and timer handlers. Each timer tick plots the
' signed speed read from Operate02's Show_Vel text. Clicking the chart clears it and restores the
' scale, and closing resets Operate02a's button caption.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Velocity02
	Inherits System.Windows.Forms.Form
	Private Shared m_vb6FormDefInstance As Velocity02
	Private Shared m_InitializingDefInstance As Boolean
	Private m_IsInitializing As Boolean = False
    <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.AsAny)> Public data As Object

	Public Sub New()
		MyBase.New()
		' The first instance becomes the default when the DefInstance getter builds it, or when
		' this form type holds the program's entry point. The Catch swallows the exception raised
		' when the assembly has no entry point.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As Velocity02
		Get
			' A disposed default form is replaced by a new one on the next access, and
			' m_InitializingDefInstance tells the constructor to register that new form as the
			' default.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Velocity02
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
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
        ' Clicking wipes the trace and re-applies the scale Load set. Fix_speed_flag 0 takes the
        ' bound from Single_axis_move_speed_max, and any other value takes it from Speed_range.
        AxDChart1.ClearPlots()

        ' 固定速度或变速运动(20040908)
        If Operate02a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            ' 可变速度
            AxDChart1.YAxis.Maximum = Math.Abs(Operate02a.Single_axis_move_speed_max(intChoiceAxisNo))
            ' Abs makes the range symmetric whatever the stored sign, so a stored -3000 gives
            ' -3000..3000.
            AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate02a.Single_axis_move_speed_max(intChoiceAxisNo))
        Else
            ' 固定速度
            AxDChart1.YAxis.Maximum = Math.Abs(Operate02a.Speed_range(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate02a.Speed_range(intChoiceAxisNo))
        End If
    End Sub

    Private Sub Velocity02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' 固定速度或变速运动(20040908)
        If Operate02a.Fix_speed_flag(intChoiceAxisNo) = 0 Then
            ' 可变速度
            AxDChart1.YAxis.Maximum = Math.Abs(Operate02a.Single_axis_move_speed_max(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate02a.Single_axis_move_speed_max(intChoiceAxisNo))
        Else
            ' 固定速度
            AxDChart1.YAxis.Maximum = Math.Abs(Operate02a.Speed_range(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate02a.Speed_range(intChoiceAxisNo))
        End If

        ' Str gives non-negative numbers a leading space, so the title shows a space before each
        ' number.
        DefInstance.Text = "PCI-8102 Card Number = " & Str(intChoiceCardNo) & "      Axis Number = " & Str(intChoiceAxisNo)
        ' Set last, so the click, close and timer handlers stay inert until the scaling and title
        ' are done.
        DefInstance.IsInitializing = True
    End Sub

    Private Sub Velocity02_Closed(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        If Not DefInstance.IsInitializing Then Exit Sub
        ' Restores the caption of Operate02a's button when the chart closes.
        Operate02a.CMD_Show_Vel.Text = "Show Curve"
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        If Not DefInstance.IsInitializing Then Exit Sub

        ' CDbl throws if Show_Vel holds no number. move_direction supplies the sign, so text 1500
        ' with direction -1 plots -1500.
        data = CDbl(Operate02.DefInstance.Show_Vel.Text) * Operate02a.move_direction(intChoiceAxisNo)
        AxDChart1.PlotChart(data)
    End Sub
End Class
