Partial Friend Class DB8152EcamTab58
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' The default-instance registration runs before InitializeComponent, so anything reading
	''' m_vb6FormDefInstance during construction gets a form whose controls are still Nothing.
	''' </summary>
	Public Sub New()
		MyBase.New()
		
		' MyBase.New和InitializeComponent().之間可以加入您建立元件的程式碼
		
		m_IsInitializing = False ' init form-based settings
		
		' Only the first instance to get here can become the default instance; later instances
		' leave an existing reference untouched.
		If m_vb6FormDefInstance Is Nothing Then
			' When this flag is set, the instance is taken as the default without the entry-point
			' check below.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Assembly.EntryPoint is Nothing when the assembly has no entry point, so
				' DeclaringType throws. The empty Catch swallows that and leaves the default
				' instance unset rather than failing construction.
				Try 
					'檢查IDE是否為這個表單建立VB 6.0"預設"表單實體
					'當程式在.NET中執行時，此檢查會自行參照程式，
					'因此，它必須在表單載入產生是來自MyForm1.DefInstance
					'，除了測試IDE或VB6是否為表單建立預設執行個體外，請不要使用。
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						' This is reached only when this form's own type declares the program's
						' entry point.
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		
		InitializeComponent()
	End Sub
	
#Region "Windows 窗體設計工具產生的程式碼 "
	'注意: 以下為 Windows 窗體設計工具所需的程序
	'      可以使用 Windows 窗體設計工具進行修改。
	'      請不要使用程式碼編輯器進行修改。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' When Disposing is False the call comes from finalization, and other managed objects must
        ' not be touched, so components is released only on the True path.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is always disposed, whichever path was taken above.
        MyBase.Dispose(Disposing)
    End Sub
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Close_Renamed As System.Windows.Forms.Button
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Set_Master_axis As System.Windows.Forms.TextBox
	''' <summary>
	''' This is an ActiveX control host wrapper, so the underlying COM control must be registered on
	''' the machine for the form to load.
	''' </summary>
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
	''' <summary>
	''' The table boxes are not declared in numeric order, so code that walks the table must go by
	''' the number in each name, not by declaration order.
	''' </summary>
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
	Public WithEvents Ecam_Table_no32 As System.Windows.Forms.TextBox
#End Region
End Class
