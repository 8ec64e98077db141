Partial Friend Class DB8152EcamTab54
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	Public Sub New()
		m_IsInitializing = False
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'スタートアップ フォームについては、最初に作成されたインスタンスが既定インスタンスになります。
					If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Close_Renamed As System.Windows.Forms.Button
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Set_Master_axis As System.Windows.Forms.TextBox
	Public WithEvents DXYGraph1 As AxDBGRAPHLib.AxDXYGraph
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Set_Slave_axis As System.Windows.Forms.TextBox
	Public WithEvents Button1 As System.Windows.Forms.Button
	Public WithEvents Button2 As System.Windows.Forms.Button
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Sets_Count As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Ecam_Table_no1 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no2 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no3 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no4 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no5 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no6 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no28 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no27 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no26 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no25 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no24 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no23 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no50 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no49 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no48 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no47 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no72 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no71 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no70 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no69 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no68 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no67 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no94 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no93 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no92 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no91 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no90 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no89 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no116 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no115 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no114 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no113 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no112 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no111 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no122 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no121 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no120 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no119 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no118 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no117 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no100 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no99 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no98 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no97 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no96 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no95 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no78 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no77 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no76 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no75 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no74 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no73 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no56 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no55 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no54 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no53 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no52 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no51 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no34 As System.Windows.Forms.TextBox
	Public WithEvents Ecam_Table_no33 As System.Windows.Forms.TextBox
#End Region 
End Class
