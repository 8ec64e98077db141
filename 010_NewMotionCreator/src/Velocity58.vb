' Plots a live velocity curve for one axis of the PCI-8158 card selected by intChoiceCardNo and
' intChoiceAxisNo. Load sizes a symmetric Y axis from the per-axis settings in Operate58a and then
' raises IsInitializing. The tick, click and Closed handlers all check that flag first. Each
' Timer1 tick converts the speed text on Operate58, applies the axis move direction and plots the
' result. A chart click wipes the plot and restores the range. Access goes through the shared
' DefInstance, which replaces a disposed form with a new one.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Velocity58
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Remains False until Load completes, which keeps early ticks, clicks or a close from acting.
	''' </summary>
	Private m_IsInitializing As Boolean = False
	
	''' <summary>
	''' Keeps the most recent value handed to the chart by Timer1_Tick.
	''' </summary>
	<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.AsAny)> Public data As Object
	
	Private Sub AxDChart1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AxDChart1.ClickEvent
        If ((DefInstance.IsInitializing)) Then

            If ((DefInstance.IsInitializing)) Then

                ' Clearing drops the plotted history, and the bounds are then reapplied with the
                ' same rule as Load.
                AxDChart1.ClearPlots()
                If (Operate58a.Fix_speed_flag(intChoiceAxisNo) = 0) Then
                    AxDChart1.YAxis.Maximum = Math.Abs(Operate58a.Single_axis_move_speed_max(intChoiceAxisNo))
                    AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate58a.Single_axis_move_speed_max(intChoiceAxisNo))
                Else
                    AxDChart1.YAxis.Maximum = Math.Abs(Operate58a.Speed_range(intChoiceAxisNo))
                    AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate58a.Speed_range(intChoiceAxisNo))
                End If

            End If

        End If

	End Sub
	
	Private Sub Velocity58_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' With a zero flag, the bound comes from the axis's maximum single-axis move speed, and
        ' otherwise from Speed_range. Abs mirrors it, so a stored value of 3000 yields -3000 to
        ' 3000.
        If (Operate58a.Fix_speed_flag(intChoiceAxisNo) = 0) Then
            AxDChart1.YAxis.Maximum = Math.Abs(Operate58a.Single_axis_move_speed_max(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate58a.Single_axis_move_speed_max(intChoiceAxisNo))
        Else
            AxDChart1.YAxis.Maximum = Math.Abs(Operate58a.Speed_range(intChoiceAxisNo))
            AxDChart1.YAxis.Minimum = -1 * Math.Abs(Operate58a.Speed_range(intChoiceAxisNo))
        End If

        Velocity58.DefInstance.Text = "PCI-8158 Card Number = " & Str(intChoiceCardNo) & "      Axis Number = " & Str(intChoiceAxisNo)
        ' Raised only after the range and title are set, so plotting begins against a configured
        ' axis.
        Velocity58.DefInstance.IsInitializing = True

	End Sub
	
	Private Sub Velocity58_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        If ((DefInstance.IsInitializing)) Then
            ' The caller's control caption is reset only when this form had finished loading.
            Operate58a.CMD_Show_Vel.Text = "Show Curve"
        End If
		
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        If ((DefInstance.IsInitializing)) Then
            ' CDbl raises an exception on non-numeric text. For example, 800 with a direction of
            ' -1 plots as -800.
            data = CDbl(Operate58.DefInstance.Show_Vel.Text) * Operate58a.move_direction(intChoiceAxisNo)
            AxDChart1.PlotChart(data)
        End If

	End Sub
	
	Public Sub New()
		MyBase.New()
		' The first instance is kept as the default when DefInstance is building it, or when this
		' form's type declares the application's entry point.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any reflection error, for example a missing entry point, is ignored and no
				' default is recorded.
				Try 
					'For the start-up form, the first instance created is the default instance.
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
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As Velocity58
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As Velocity58
		Get
			' Closing disposes the form, so this check rebuilds it instead of handing back the
			' disposed instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' Lets the constructor know it should register itself as the default.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Velocity58
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Velocity58)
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
#End Region 
End Class
