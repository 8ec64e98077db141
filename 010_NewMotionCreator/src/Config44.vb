' A Windows Forms dialog class that keeps a shared default instance of itself and holds sets of
' 71-slot integer tables alongside its designer-declared controls. The constructor decides whether
' the new object becomes the shared default before it builds the controls, and Dispose releases
' the component container before the base form. The tables start zeroed, and the flag fields start
' False or zero.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Config44
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared default instance, filled by the constructor only while it is still Nothing, so the
	''' first qualifying instance is kept and later ones never replace it.
	''' </summary>
	Private Shared m_vb6FormDefInstance As Config44
	''' <summary>
	''' When True at construction time, the new object becomes the default unconditionally, skipping
	''' the entry-point check.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	Dim bolInRWData As Boolean = False
	
	''' <summary>
	''' With an upper bound of 70 each table holds 71 elements, indices 0 through 70, all starting
	''' at zero; the other tables below share this size.
	''' </summary>
	Dim LIMIT_Logic(70) As Integer
	Dim org_enable(70) As Integer
	Dim PLS_output_logic(70) As Integer
	Dim int_factor(70) As Integer 
	Dim io_sensitivity(70) As Integer
	Dim sd_enable(70) As Integer
	Dim PLS_outmode(70) As Integer
	Dim di_int_factor(70) As Integer
	Dim check1_flag As Integer
	
	Dim m_IsInitializing As Boolean = False

#Region "Windows フォーム デザイナによって生成されたコード "

	Public Sub New()
		MyBase.New()
		' Registration happens at most once: once a default is stored, every later instance skips
		' this whole block.
		If m_vb6FormDefInstance Is Nothing Then
			' This branch comes first so that a flagged construction registers the instance even
			' when this form is not the application's start-up form.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Assembly.EntryPoint is Nothing for an assembly without an entry point, so
				' reading DeclaringType can throw. The empty Catch swallows that, and the instance
				' is simply left unregistered.
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						' Only the form whose type declares the entry point registers itself here.
						' Any other form constructed first leaves the default empty.
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only on an explicit Dispose call (Disposing True), not
		' on a finalizer pass, where they may already be collected.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed last and in both cases, so its window handle and child
		' controls are released after the component container.
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Save_Config As System.Windows.Forms.Button
	Public WithEvents Close_Renamed As System.Windows.Forms.Button
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Configurate_Card_Label As System.Windows.Forms.Label
	Public WithEvents Configurate_Axis_Label As System.Windows.Forms.Label
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents INT_Config As System.Windows.Forms.TabPage
	Public WithEvents Next_Card As System.Windows.Forms.Button
	Public WithEvents Next_Axis As System.Windows.Forms.Button
	Friend WithEvents IO_Config_1 As System.Windows.Forms.TabPage
	Public WithEvents grp_chk_int_factor As System.Windows.Forms.GroupBox
	Public WithEvents grp_chk_int_factor_0 As System.Windows.Forms.CheckBox
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Public WithEvents grp_di_int_factor_15 As System.Windows.Forms.CheckBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents grp_di_int_factor_14 As System.Windows.Forms.CheckBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents grp_di_int_factor_13 As System.Windows.Forms.CheckBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents grp_di_int_factor_0 As System.Windows.Forms.CheckBox
	Public WithEvents grp_di_int_factor_1 As System.Windows.Forms.CheckBox
	Public WithEvents grp_di_int_factor_2 As System.Windows.Forms.CheckBox
	Public WithEvents grp_di_int_factor_3 As System.Windows.Forms.CheckBox
	Public WithEvents grp_di_int_factor_4 As System.Windows.Forms.CheckBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents _Label3_3 As System.Windows.Forms.Label
	Friend WithEvents _Label3_4 As System.Windows.Forms.Label
	Friend WithEvents _Label3_5 As System.Windows.Forms.Label
	Friend WithEvents _Label3_6 As System.Windows.Forms.Label
	Friend WithEvents _Label3_7 As System.Windows.Forms.Label
	Friend WithEvents _Label3_8 As System.Windows.Forms.Label
	Friend WithEvents _Label3_9 As System.Windows.Forms.Label
	Friend WithEvents _Label3_10 As System.Windows.Forms.Label
	Friend WithEvents _Label3_11 As System.Windows.Forms.Label
	Friend WithEvents _Label3_12 As System.Windows.Forms.Label
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
	Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
	Friend WithEvents _Label1_0 As System.Windows.Forms.Label
	Friend WithEvents _Label1_1 As System.Windows.Forms.Label
	Friend WithEvents _Label1_2 As System.Windows.Forms.Label
	Friend WithEvents _Label1_3 As System.Windows.Forms.Label
	Friend WithEvents _Label1_4 As System.Windows.Forms.Label
	Friend WithEvents _Label1_5 As System.Windows.Forms.Label
	Friend WithEvents _Label1_6 As System.Windows.Forms.Label
	Friend WithEvents _Label3_1 As System.Windows.Forms.Label
	''' <summary>
	''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch these controls
	''' directly.
	''' </summary>
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
	Friend WithEvents grp_PLS_outmode_0 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_PLS_outmode_1 As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
#End Region
End Class
