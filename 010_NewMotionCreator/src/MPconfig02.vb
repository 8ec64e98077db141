' Edits the manual pulser input settings of the currently chosen axis, intChoiceAxisNo. On load,
' the stored mode (0 to 3) and inverse (0 or 1) values in Operate02a's per-axis arrays select the
' matching radio buttons. After that, each button that becomes checked writes its value back to
' the array and sends both values for the axis to B_8102_set_pulser_iptmode. The IsInitializing
' flag of the shared default instance gates the handlers: they act only while it is True, which
' Load sets as its last step and Close clears.
Option Strict Off
Option Explicit On
Partial Friend Class MPconfig02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing the flag after closing makes any later CheckedChanged events return without
    ''' touching the stored settings or calling the hardware routine.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        Me.Close()
        MPconfig02.DefInstance.IsInitializing = False
        Exit Sub

    End Sub

    Private Sub MPconfig02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The flag is still False here, so the CheckedChanged events raised by setting Checked
        ' return at once and nothing is sent to B_8102_set_pulser_iptmode. A stored mode outside 0
        ' to 3, or an inverse other than 0 or 1, leaves its group with no button checked.
        If Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 0 Then
            grp_Manual_Pulser_move_input_mode_0.Checked = True
        ElseIf Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 1 Then
            grp_Manual_Pulser_move_input_mode_1.Checked = True
        ElseIf Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 2 Then
            grp_Manual_Pulser_move_input_mode_2.Checked = True
        ElseIf Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 3 Then
            grp_Manual_Pulser_move_input_mode_3.Checked = True
        End If
        If Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo) = 0 Then
            grp_Manual_Pulser_move_input_inverse_0.Checked = True
        ElseIf Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo) = 1 Then
            grp_Manual_Pulser_move_input_inverse_1.Checked = True
        End If
        ' Only from this point on do the handlers apply user clicks.
        MPconfig02.DefInstance.IsInitializing = True
        Exit Sub

    End Sub

    Private Sub grp_Manual_Pulser_move_input_mode_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_mode_0.CheckedChanged

        If MPconfig02.DefInstance.IsInitializing = False Then Exit Sub
        ' CheckedChanged fires both for the button being unchecked and for the one being checked.
        ' Testing sender.Checked keeps only the newly selected one, so one click calls the
        ' hardware routine once. The late-bound sender.Checked relies on Option Strict Off.
        If sender.Checked Then

            Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 0
            ' Both array values are passed, so changing the mode resends the axis's stored inverse
            ' setting unchanged; for example, choosing mode 0 with inverse 1 stored sends (axis,
            ' 0, 1).
            B_8102_set_pulser_iptmode(intChoiceAxisNo, _
                                      Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo), _
                                      Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
        End If
        Exit Sub

    End Sub

    Private Sub grp_Manual_Pulser_move_input_mode_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_mode_1.CheckedChanged

        If MPconfig02.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then

            Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 1
            B_8102_set_pulser_iptmode(intChoiceAxisNo, _
                                      Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo), _
                                      Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
        End If
        Exit Sub

    End Sub

    Private Sub grp_Manual_Pulser_move_input_mode_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_mode_2.CheckedChanged

        If MPconfig02.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then

            Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 2
            B_8102_set_pulser_iptmode(intChoiceAxisNo, _
                                      Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo), _
                                      Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
        End If
        Exit Sub

    End Sub

    Private Sub grp_Manual_Pulser_move_input_mode_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_mode_3.CheckedChanged

        If MPconfig02.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then

            Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo) = 3
            B_8102_set_pulser_iptmode(intChoiceAxisNo, _
                                      Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo), _
                                      Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
        End If
        Exit Sub

    End Sub

    Private Sub grp_Manual_Pulser_move_input_inverse_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_inverse_1.CheckedChanged

        If MPconfig02.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then

            ' The inverse handlers mirror the mode handlers, resending the stored mode together
            ' with the new inverse value.
            Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo) = 1
            B_8102_set_pulser_iptmode(intChoiceAxisNo, _
                                      Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo), _
                                      Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
        End If
        Exit Sub

    End Sub

    Private Sub grp_Manual_Pulser_move_input_inverse_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_Manual_Pulser_move_input_inverse_0.CheckedChanged

        If MPconfig02.DefInstance.IsInitializing = False Then Exit Sub
        If sender.Checked Then

            Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo) = 0
            B_8102_set_pulser_iptmode(intChoiceAxisNo, _
                                      Operate02a.Manual_Pulser_move_input_mode(intChoiceAxisNo), _
                                      Operate02a.Manual_Pulser_move_input_inverse(intChoiceAxisNo))
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Holds the default instance across calls to DefInstance; m_InitializingDefInstance marks when
    ''' the getter itself is constructing it, so the constructor adopts that object.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As MPconfig02
    Private Shared m_InitializingDefInstance As Boolean
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' The Try guards the reflection lookup, which fails when the assembly has no entry
                ' point to read; any failure simply leaves no default instance set.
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

    Public Shared Property [DefInstance]() As MPconfig02
        Get
            ' A missing or disposed default instance is replaced with a fresh form whose
            ' IsInitializing starts False.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New MPconfig02()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As MPconfig02)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' True here means loading has finished and the handlers may apply changes; the backing field
    ''' starts False.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            IsInitializing = m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property
    Private m_IsInitializing As Boolean = False
End Class
