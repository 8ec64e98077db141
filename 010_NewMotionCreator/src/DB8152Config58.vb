Option Strict Off
Option Explicit On
''' <summary>
''' DB8152 settings of the selected 8158 card: the signal logic levels and the master/slave
''' pulse modes kept in DB8152Operate58a. A change is stored there and sent to the card at
''' once; Save Config writes the 8158.ini and 8158MC.ini files.
''' </summary>
Partial Friend Class DB8152Config58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the single form given out by DefInstance. The field still refers to the form after it
    ''' closes, which is why the getter also tests IsDisposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As DB8152Config58
    ''' <summary>
    ''' True only while the getter below runs the constructor, and False otherwise.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' The form shown by the DB8152 operate screen. A new one is made when none exists or the last
    ''' one was disposed.
    ''' </summary>
    Public Shared Property DefInstance() As DB8152Config58
        Get
            ' A disposed form cannot be shown again, so one that was closed and disposed is
            ' replaced by a new instance here.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New DB8152Config58()
                m_InitializingDefInstance = False
            End If
            ' Assigning to the property's name sets the getter's return value.
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As DB8152Config58)
            ' Assigning Nothing causes the next read of DefInstance to create a new form.
            m_vb6FormDefInstance = Value
        End Set
    End Property
    ''' <summary>
    ''' 1 while DisplayData fills the controls, so the change handlers do not write back.
    ''' </summary>
    Dim para_flag As Integer

    Private Sub DB8152Config58_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The controls hold only their designer values until this call copies in the chosen card's
        ' stored settings.
        Call DisplayData()
    End Sub

    Private Sub DB8152Config58_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form gets focus back. Settings changed elsewhere, or a
        ' different intChoiceCardNo, appear again when the user returns here.
        Call DisplayData()
    End Sub

    Private Sub DisplayData()
        ' Every assignment below raises a change event. With the flag set first, the handlers
        ' return at once instead of storing the shown values again and sending them to the card.
        para_flag = 1
        Card_Label.Text = "Card " & intChoiceCardNo
        ' Only a stored 1 checks the _1 button. Any other number, such as 0 or 3, checks the _0
        ' button on the next line, so one button in each pair is always left checked.
        grp_emg_logic_1.Checked = (DB8152Operate58a.DB8152_emg_logic(intChoiceCardNo) = 1)
        grp_emg_logic_0.Checked = Not grp_emg_logic_1.Checked
        grp_ell_logic_1.Checked = (DB8152Operate58a.DB8152_ell_logic(intChoiceCardNo) = 1)
        grp_ell_logic_0.Checked = Not grp_ell_logic_1.Checked
        grp_org_logic_1.Checked = (DB8152Operate58a.DB8152_org_logic(intChoiceCardNo) = 1)
        grp_org_logic_0.Checked = Not grp_org_logic_1.Checked
        grp_alm_logic_1.Checked = (DB8152Operate58a.DB8152_alm_logic(intChoiceCardNo) = 1)
        grp_alm_logic_0.Checked = Not grp_alm_logic_1.Checked
        grp_inp_logic_1.Checked = (DB8152Operate58a.DB8152_inp_logic(intChoiceCardNo) = 1)
        grp_inp_logic_0.Checked = Not grp_inp_logic_1.Checked
        grp_ez_logic_1.Checked = (DB8152Operate58a.DB8152_ez_logic(intChoiceCardNo) = 1)
        grp_ez_logic_0.Checked = Not grp_ez_logic_1.Checked
        grp_erc_logic_1.Checked = (DB8152Operate58a.DB8152_erc_logic(intChoiceCardNo) = 1)
        grp_erc_logic_0.Checked = Not grp_erc_logic_1.Checked
        ' The stored number becomes the list position unchanged. It has to be a valid position,
        ' since SelectedIndex throws an exception for one outside the items.
        cmb_Slave_outmode.SelectedIndex = DB8152Operate58a.DB8152_Slave_outmode(intChoiceCardNo)
        cmb_Master_Iptmode.SelectedIndex = DB8152Operate58a.DB8152_Master_Iptmode(intChoiceCardNo)
        cmb_Slave_Iptmode.SelectedIndex = DB8152Operate58a.DB8152_Slave_Iptmode(intChoiceCardNo)
        ' The flag is cleared after all controls are filled, so later user changes are handled
        ' normally.
        para_flag = 0
    End Sub

    ''' <summary>
    ''' Both buttons raise this event on a single click, the newly unchecked one and the newly
    ''' checked one.
    ''' </summary>
    Private Sub grp_emg_logic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_emg_logic_0.CheckedChanged, grp_emg_logic_1.CheckedChanged
        If para_flag = 1 Then Exit Sub
        ' Sender is read late-bound under Option Strict Off. Only the newly checked button passes,
        ' so a single change stores and sends once. For example, clicking _0 while _1 is checked
        ' skips the _1 event and stores 0.
        If sender.Checked Then
            DB8152Operate58a.DB8152_emg_logic(intChoiceCardNo) = IIf(sender Is grp_emg_logic_1, 1, 0)
            ' The value sent is read back from the array, so the card and the stored copy saved
            ' later by Save Config agree.
            PCI_8158.B_8158_db52_set_EMG_logic(intChoiceCardNo, DB8152Operate58a.DB8152_emg_logic(intChoiceCardNo))
        End If
    End Sub

    Private Sub grp_ell_logic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ell_logic_0.CheckedChanged, grp_ell_logic_1.CheckedChanged
        If para_flag = 1 Then Exit Sub
        ' This and each later logic handler skips the unchecked button in the same way.
        If sender.Checked Then
            ' _1 stores 1 and _0 stores 0, the same mapping DisplayData uses when it picks which
            ' button to check.
            DB8152Operate58a.DB8152_ell_logic(intChoiceCardNo) = IIf(sender Is grp_ell_logic_1, 1, 0)
            PCI_8158.B_8158_db52_set_ELL_logic(intChoiceCardNo, DB8152Operate58a.DB8152_ell_logic(intChoiceCardNo))
        End If
    End Sub

    Private Sub grp_org_logic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_org_logic_0.CheckedChanged, grp_org_logic_1.CheckedChanged
        If para_flag = 1 Then Exit Sub
        If sender.Checked Then
            DB8152Operate58a.DB8152_org_logic(intChoiceCardNo) = IIf(sender Is grp_org_logic_1, 1, 0)
            PCI_8158.B_8158_db52_set_ORG_logic(intChoiceCardNo, DB8152Operate58a.DB8152_org_logic(intChoiceCardNo))
        End If
    End Sub

    Private Sub grp_alm_logic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_alm_logic_0.CheckedChanged, grp_alm_logic_1.CheckedChanged
        If para_flag = 1 Then Exit Sub
        If sender.Checked Then
            DB8152Operate58a.DB8152_alm_logic(intChoiceCardNo) = IIf(sender Is grp_alm_logic_1, 1, 0)
            PCI_8158.B_8158_db52_set_ALM_logic(intChoiceCardNo, DB8152Operate58a.DB8152_alm_logic(intChoiceCardNo))
        End If
    End Sub

    Private Sub grp_inp_logic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_inp_logic_0.CheckedChanged, grp_inp_logic_1.CheckedChanged
        If para_flag = 1 Then Exit Sub
        If sender.Checked Then
            DB8152Operate58a.DB8152_inp_logic(intChoiceCardNo) = IIf(sender Is grp_inp_logic_1, 1, 0)
            PCI_8158.B_8158_db52_set_INP_logic(intChoiceCardNo, DB8152Operate58a.DB8152_inp_logic(intChoiceCardNo))
        End If
    End Sub

    Private Sub grp_ez_logic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_ez_logic_0.CheckedChanged, grp_ez_logic_1.CheckedChanged
        If para_flag = 1 Then Exit Sub
        If sender.Checked Then
            DB8152Operate58a.DB8152_ez_logic(intChoiceCardNo) = IIf(sender Is grp_ez_logic_1, 1, 0)
            PCI_8158.B_8158_db52_set_EZ_logic(intChoiceCardNo, DB8152Operate58a.DB8152_ez_logic(intChoiceCardNo))
        End If
    End Sub

    Private Sub grp_erc_logic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp_erc_logic_0.CheckedChanged, grp_erc_logic_1.CheckedChanged
        If para_flag = 1 Then Exit Sub
        If sender.Checked Then
            DB8152Operate58a.DB8152_erc_logic(intChoiceCardNo) = IIf(sender Is grp_erc_logic_1, 1, 0)
            PCI_8158.B_8158_db52_set_ERC_logic(intChoiceCardNo, DB8152Operate58a.DB8152_erc_logic(intChoiceCardNo))
        End If
    End Sub

    Private Sub cmb_Slave_outmode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Slave_outmode.SelectedIndexChanged
        If para_flag = 1 Then Exit Sub
        ' The item's position in the list is the mode number stored and sent. Moving list items
        ' around would change the number the card receives.
        DB8152Operate58a.DB8152_Slave_outmode(intChoiceCardNo) = cmb_Slave_outmode.SelectedIndex
        PCI_8158.B_8158_db52_set_slave_pls_outmode(intChoiceCardNo, DB8152Operate58a.DB8152_Slave_outmode(intChoiceCardNo))
    End Sub

    Private Sub cmb_Master_Iptmode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Master_Iptmode.SelectedIndexChanged
        If para_flag = 1 Then Exit Sub
        ' As above, the position is written directly, with no table translating it.
        DB8152Operate58a.DB8152_Master_Iptmode(intChoiceCardNo) = cmb_Master_Iptmode.SelectedIndex
        PCI_8158.B_8158_db52_set_master_pls_iptmode(intChoiceCardNo, DB8152Operate58a.DB8152_Master_Iptmode(intChoiceCardNo))
    End Sub

    Private Sub cmb_Slave_Iptmode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Slave_Iptmode.SelectedIndexChanged
        If para_flag = 1 Then Exit Sub
        DB8152Operate58a.DB8152_Slave_Iptmode(intChoiceCardNo) = cmb_Slave_Iptmode.SelectedIndex
        PCI_8158.B_8158_db52_set_slave_pls_iptmode(intChoiceCardNo, DB8152Operate58a.DB8152_Slave_Iptmode(intChoiceCardNo))
    End Sub

    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
        ' Each handler stores a value before sending it, so the arrays already hold every change,
        ' and saving reads nothing from the controls.
        DB8152Operate58a.Save_Config58()
        ' The message joins WinDir with the two file names to show where the settings went.
        MsgBox("Save to " & WinDir & "\8158.ini & 8158MC.ini")
    End Sub

    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
        ' A form shown with Show is disposed by Close, and DefInstance builds a new form the next
        ' time it is used.
        Me.Close()
    End Sub

End Class
