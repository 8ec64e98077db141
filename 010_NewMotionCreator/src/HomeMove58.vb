' Lets the user pick the homing mode, the ERC output level and the EZ count for the axis in
' intChoiceAxisNo. The values live in the Operate58a arrays, and every change goes to the card
' through B_8158_set_home_config, which is always sent all five home settings of that axis. Load
' copies the stored values into the controls while para_flag is 1, so the events that filling
' raises write nothing back. A picture named after the current mode is redrawn on each button
' choice and by Timer1 whenever another screen has changed the mode. One form is shared through
' DefInstance, and its IsInitializing flag gates the text and radio handlers.
Partial Friend Class HomeMove58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form that DefInstance hands out. The constructor stores itself here only while
    ''' DefInstance is building it, or when this class declares the assembly's entry point.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As HomeMove58
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Set to 1 while Load fills the controls, so the button and text handlers return without
    ''' writing any settings.
    ''' </summary>
    Private para_flag As Integer
    ''' <summary>
    ''' The mode whose picture is on show. Timer1 compares it with Operate58a to spot mode changes
    ''' made elsewhere.
    ''' </summary>
    Private shownMode As Integer
    Private m_IsInitializing As Boolean = False

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' If the assembly has no entry point, the exception is caught and the form is
                    ' simply left unregistered.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As HomeMove58
        Get
            ' Builds a fresh form when there is none or the last one was disposed, so a closed
            ' screen can be opened again. The flag set around New lets the constructor register
            ' that form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New HomeMove58()
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As HomeMove58)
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

    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        Me.Close()
        ' The form closes first, and then the flag is cleared through DefInstance. If the closed
        ' form is disposed by then, DefInstance builds a new one and the flag is cleared on that
        ' new form.
        HomeMove58.DefInstance.IsInitializing = False

    End Sub

    Private Sub DBoolean1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxADUILib._DDBooleanEvents_ButtonClickEvent) Handles DBoolean1.ButtonClick
        If para_flag = 1 Then
            Exit Sub
        End If
        If eventArgs.state <> 1 Then
            Exit Sub
        End If
        ' There are thirteen buttons, numbered 0 to 12, and any higher number is ignored.
        If eventArgs.buttonNo > 12 Then
            Exit Sub
        End If
        ' Buttons run opposite to modes: button 0 gives mode 12 and button 12 gives mode 0. This
        ' matches the SetState(12 - mode) call in Load.
        Operate58a.Home_mode(intChoiceAxisNo) = 12 - eventArgs.buttonNo
        ' All five settings are sent together, so the card receives the current ERC, EZ and logic
        ' values along with the new mode.
        B_8158_set_home_config(intChoiceAxisNo, Operate58a.Home_mode(intChoiceAxisNo), Operate58a.org_logic(intChoiceAxisNo), Operate58a.ez_logic(intChoiceAxisNo), Operate58a.ez_count(intChoiceAxisNo), Operate58a.ERC_Out(intChoiceAxisNo))
        shownMode = Operate58a.Home_mode(intChoiceAxisNo)
        ' Str puts a leading space before a non-negative number, so mode 3 loads the file "mode
        ' 3.jpg", found relative to the current directory.
        Image1.Image = Image.FromFile("mode" & Str(shownMode) & ".jpg")

    End Sub

    Private Sub HomeMove58_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Set at the start here, so para_flag alone is what keeps the control fills below from
        ' being written back.
        HomeMove58.DefInstance.IsInitializing = True

        para_flag = 1
        DBoolean1.InternalTest(&H8959334)
        DBoolean1.ButtonNum = 13
        DBoolean1.RadioButton = True

        DBoolean1.SetState(12 - Operate58a.Home_mode(intChoiceAxisNo), 1)

        ' ERC_Out is read as a Boolean: 0 checks the 0 button, and any other value checks the 1
        ' button.
        grp_ERC_output_1.Checked = CBool(Operate58a.ERC_Out(intChoiceAxisNo))
        grp_ERC_output_0.Checked = Not CBool(Operate58a.ERC_Out(intChoiceAxisNo))
        ' Str adds a leading space here too, and the CInt in Text1_TextChanged accepts it.
        Text1.Text = Str(Operate58a.ez_count(intChoiceAxisNo))
        para_flag = 0

        shownMode = Operate58a.Home_mode(intChoiceAxisNo)
        Image1.Image = Image.FromFile("mode" & Str(shownMode) & ".jpg")

    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        If HomeMove58.DefInstance.IsInitializing = False Then Exit Sub

        ' Non-numeric text, or a count too large for CInt or a Short, jumps to ErrHandler and shows
        ' the message.
        On Error GoTo ErrHandler
        If para_flag = 1 Then
            Exit Sub
        End If
        ' A negative count returns silently and leaves the stored value unchanged. For example,
        ' "-3" stops here, while "12" sets ez_count to 12 and sends it to the card.
        If CInt(Text1.Text) < 0 Then
            Exit Sub
        End If
        Operate58a.ez_count(intChoiceAxisNo) = CInt(Text1.Text)
        B_8158_set_home_config(intChoiceAxisNo, Operate58a.Home_mode(intChoiceAxisNo), Operate58a.org_logic(intChoiceAxisNo), Operate58a.ez_logic(intChoiceAxisNo), Operate58a.ez_count(intChoiceAxisNo), Operate58a.ERC_Out(intChoiceAxisNo))
        Exit Sub
ErrHandler:
        MsgBox("Positive Integer Number required ")

    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Redraws only when the mode differs from the one shown, so the file is not reloaded on
        ' every tick.
        If (shownMode <> Operate58a.Home_mode(intChoiceAxisNo)) Then
            shownMode = Operate58a.Home_mode(intChoiceAxisNo)
            Image1.Image = Image.FromFile("mode" & Str(shownMode) & ".jpg")
        End If

    End Sub

    Private Sub grp_ERC_output_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_output_1.CheckedChanged
        If HomeMove58.DefInstance.IsInitializing = False Then Exit Sub
        ' Both ERC buttons fire when the choice moves. Only the one that became checked writes, so
        ' the card gets one call per change.
        If sender.Checked Then
            Operate58a.ERC_Out(intChoiceAxisNo) = 1
            B_8158_set_home_config(intChoiceAxisNo, Operate58a.Home_mode(intChoiceAxisNo), Operate58a.org_logic(intChoiceAxisNo), Operate58a.ez_logic(intChoiceAxisNo), Operate58a.ez_count(intChoiceAxisNo), Operate58a.ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_output_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ERC_output_0.CheckedChanged
        If HomeMove58.DefInstance.IsInitializing = False Then Exit Sub
        ' Same as the 1 button: the button being unchecked skips the write.
        If sender.Checked Then
            Operate58a.ERC_Out(intChoiceAxisNo) = 0
            B_8158_set_home_config(intChoiceAxisNo, Operate58a.Home_mode(intChoiceAxisNo), Operate58a.org_logic(intChoiceAxisNo), Operate58a.ez_logic(intChoiceAxisNo), Operate58a.ez_count(intChoiceAxisNo), Operate58a.ERC_Out(intChoiceAxisNo))
        End If

    End Sub


    Private Sub HomeMove58_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    End Sub
End Class
