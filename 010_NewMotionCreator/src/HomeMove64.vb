' Edits the homing configuration of the axis chosen by intChoiceAxisNo: a 13-button radio control
' picks the home mode, two radio buttons pick the ERC output and a text box sets the EZ count.
' Each accepted change is stored in the Operate64a arrays, and then all six settings are sent
' again through B_8164_set_home_config. A picture of the current mode is loaded from "mode" &
' Str(mode) & ".jpg". Str puts a leading space before non-negative numbers, so mode 9 loads "mode
' 9.jpg". A timer reloads the picture when the stored mode changes elsewhere. The handlers act
' only while DefInstance.IsInitializing is True, which Load sets and Close clears.
Partial Friend Class HomeMove64
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set to 1 during Load, so that filling the controls from code is not written back by the
	''' button and text handlers.
	''' </summary>
	Private para_flag As Integer
	''' <summary>
	''' Mode whose picture is shown. The timer compares it with the stored mode to avoid reloading
	''' the same file every tick.
	''' </summary>
	Private shownMode As Integer

	Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
		Me.Close()
        ' Clearing the flag makes the text and ERC handlers ignore any later events.
        DefInstance.IsInitializing = False

    End Sub

    Private Sub DBoolean1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
        ' Guards against the SetState call that Load makes while it fills the controls.
        If para_flag = 1 Then Exit Sub
        If eventArgs.state = 1 Then
            If eventArgs.buttonNo <= 12 Then
                ' Buttons are numbered in reverse order of modes. For example, buttonNo 3 gives
                ' mode 12 - 3 = 9, and buttonNo 12 gives mode 0.
                Operate64a.home_move_mode(intChoiceAxisNo) = 12 - eventArgs.buttonNo
                B_8164_set_home_config(intChoiceAxisNo, Operate64a.home_move_mode(intChoiceAxisNo), Operate64a.org_logic(intChoiceAxisNo), Operate64a.ez_logic(intChoiceAxisNo), Operate64a.ez_count(intChoiceAxisNo), Operate64a.ERC_output(intChoiceAxisNo))
                shownMode = Operate64a.home_move_mode(intChoiceAxisNo)
                Image1.Image = System.Drawing.Image.FromFile("mode" & Str(shownMode) & ".jpg")
            End If
        End If
    End Sub

    Private Sub HomeMove64_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The flag must be set before the controls are filled. The ERC handlers do not check
        ' para_flag, so the Checked assignments below pass their test and send the current values
        ' to the card again.
        DefInstance.IsInitializing = True
        para_flag = 1
        DBoolean1.InternalTest(144020276)
        DBoolean1.ButtonNum = 13
        DBoolean1.RadioButton = True
		' Uses the same 12 - mode mapping as the click handler, so mode 9 selects button 3.
		DBoolean1.SetState(12 - Operate64a.home_move_mode(intChoiceAxisNo), 1)
        grp_ERC_output_1.Checked = CBool(Operate64a.ERC_output(intChoiceAxisNo))
        grp_ERC_output_0.Checked = Not CBool(Operate64a.ERC_output(intChoiceAxisNo))
		Text1.Text = Str(Operate64a.ez_count(intChoiceAxisNo))
		
		para_flag = 0
		
		shownMode = Operate64a.home_move_mode(intChoiceAxisNo)
        Image1.Image = System.Drawing.Image.FromFile("mode" & Str(shownMode) & ".jpg")
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        ' Only when the flag is True does the code run past this point; otherwise it returns at
        ' once.
        If DefInstance.IsInitializing Then
        Else
            Return
        End If
        On Error GoTo CheckErr
        If para_flag = 1 Then Exit Sub
        ' Negative numbers and text that CInt cannot convert (such as "" or "abc") both go to
        ' CheckErr, so nothing is stored and the card is not called.
        If CInt(Text1.Text) < 0 Then GoTo CheckErr
        Operate64a.ez_count(intChoiceAxisNo) = CInt(Text1.Text)
        B_8164_set_home_config(intChoiceAxisNo, Operate64a.home_move_mode(intChoiceAxisNo), Operate64a.org_logic(intChoiceAxisNo), Operate64a.ez_logic(intChoiceAxisNo), Operate64a.ez_count(intChoiceAxisNo), Operate64a.ERC_output(intChoiceAxisNo))
        Exit Sub
CheckErr:
        MsgBox("Positive Integer Number required ")
    End Sub

    ''' <summary>
    ''' Polls, so the picture follows home mode changes made outside this form, for example by other
    ''' code that writes Operate64a.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        If shownMode <> Operate64a.home_move_mode(NewMotionCreator.intChoiceAxisNo) Then
            shownMode = Operate64a.home_move_mode(intChoiceAxisNo)
            Image1.Image = System.Drawing.Image.FromFile("mode" & Str(shownMode) & ".jpg")
        End If
    End Sub
    Private Sub grp_ERC_output_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_ERC_output_1.CheckedChanged
        If DefInstance.IsInitializing Then
        Else
            Return
        End If
        ' Both radio buttons raise CheckedChanged when either is clicked, so only the newly
        ' checked one writes its value.
        If sender.Checked Then
            Operate64a.ERC_output(intChoiceAxisNo) = 1
            B_8164_set_home_config(intChoiceAxisNo, Operate64a.home_move_mode(intChoiceAxisNo), Operate64a.org_logic(intChoiceAxisNo), Operate64a.ez_logic(intChoiceAxisNo), Operate64a.ez_count(intChoiceAxisNo), Operate64a.ERC_output(intChoiceAxisNo))
        End If
    End Sub
    Private Sub grp_ERC_output_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp_ERC_output_0.CheckedChanged
        If DefInstance.IsInitializing Then
        Else
            Return
        End If
        If sender.Checked Then
            Operate64a.ERC_output(intChoiceAxisNo) = 0
            B_8164_set_home_config(intChoiceAxisNo, Operate64a.home_move_mode(intChoiceAxisNo), Operate64a.org_logic(intChoiceAxisNo), Operate64a.ez_logic(intChoiceAxisNo), Operate64a.ez_count(intChoiceAxisNo), Operate64a.ERC_output(intChoiceAxisNo))
        End If
    End Sub

    ''' <summary>
    ''' Shared default instance that callers reach through DefInstance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As HomeMove64
    Private Shared m_InitializingDefInstance As Boolean
    Public Sub New()
        MyBase.New()
        ' The first instance becomes the default only when DefInstance creates it, or when this
        ' form's type declares the entry point. Any exception from that check is ignored.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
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
    Public Shared Property DefInstance() As HomeMove64
        Get
            ' A disposed or missing default is replaced with a new form. The flag tells the
            ' constructor to register that new form as the default.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New HomeMove64
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As HomeMove64)
            m_vb6FormDefInstance = value
        End Set
    End Property
    Private m_IsInitializing As Boolean = False
    Public Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal value As Boolean)
            m_IsInitializing = value
        End Set
    End Property
End Class
