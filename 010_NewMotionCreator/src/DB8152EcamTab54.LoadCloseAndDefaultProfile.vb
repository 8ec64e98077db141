Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class DB8152EcamTab54
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    ''' <summary>
    ''' A new form is created when none exists or the last one was disposed. Every reference through
    ''' this property then shares that one instance.
    ''' </summary>
    Public Shared Property DefInstance() As DB8152EcamTab54
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' This is True only while the constructor runs inside the getter.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New DB8152EcamTab54()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As DB8152EcamTab54)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Public Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

    ''' <summary>
    ''' Closing also clears the flag, so the ERC handlers stop acting.
    ''' </summary>
    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        Me.Close()
        DefInstance.IsInitializing = False
    End Sub

    Private Sub DB8152EcamTab54_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' This is set before DisplayData runs, so any ERC change event raised while the form is
        ' filled is already acted on.
        DefInstance.IsInitializing = True

        ' para_flag is 1 only while DisplayData runs from Load.
        para_flag = 1

        Call DisplayData()

        para_flag = 0
    End Sub

    ''' <summary>
    ''' Only the button that becomes checked acts. The one that becomes unchecked in the same group
    ''' also raises CheckedChanged but does nothing.
    ''' </summary>
    Private Sub grp_ERC_output_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' These handlers act only while the flag is True, which Load sets and the Close button
        ' clears.
        If Not DefInstance.IsInitializing Then Exit Sub

        If sender.Checked = True Then
            ' The card takes the whole home configuration in one call. The axis's stored home
            ' mode, org logic, ez logic and ez count are resent unchanged, with only the ERC
            ' output now 1.
            Operate54a.ERC_Out(intChoiceAxisNo) = 1
            PCI_8154.B_8154_set_home_config(intChoiceAxisNo, Operate54a.Home_mode(intChoiceAxisNo), Operate54a.org_logic(intChoiceAxisNo), Operate54a.ez_logic(intChoiceAxisNo), Operate54a.ez_count(intChoiceAxisNo), Operate54a.ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_output_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        If sender.Checked = True Then
            ' Same as the handler for the other button, with the ERC output cleared to 0.
            Operate54a.ERC_Out(intChoiceAxisNo) = 0
            PCI_8154.B_8154_set_home_config(intChoiceAxisNo, Operate54a.Home_mode(intChoiceAxisNo), Operate54a.org_logic(intChoiceAxisNo), Operate54a.ez_logic(intChoiceAxisNo), Operate54a.ez_count(intChoiceAxisNo), Operate54a.ERC_Out(intChoiceAxisNo))
        End If
    End Sub


    Private Sub DB8152EcamTab54_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
    End Sub

    Private Sub Btn_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Default.Click


        Dim count As Integer
        ' Both arrays hold 120 points, indices 0 to 119; the table count set below must not exceed
        ' 120, or the copy loop reads past their end.
        Dim Set_Data1(119), Set_Data2(119) As Integer

        ' Master entries run index * 3 in steps of 3 from 3 to 357, but entry 0 holds 360 rather
        ' than 0.
        Set_Data1(0) = 360
        Set_Data1(1) = 3
        Set_Data1(2) = 6
        Set_Data1(3) = 9
        Set_Data1(4) = 12
        Set_Data1(5) = 15
        Set_Data1(6) = 18
        Set_Data1(7) = 21
        Set_Data1(8) = 24
        Set_Data1(9) = 27
        Set_Data1(10) = 30
        Set_Data1(11) = 33
        Set_Data1(12) = 36
        Set_Data1(13) = 39
        Set_Data1(14) = 42
        Set_Data1(15) = 45
        Set_Data1(16) = 48
        Set_Data1(17) = 51
        Set_Data1(18) = 54
        Set_Data1(19) = 57
        Set_Data1(20) = 60
        Set_Data1(21) = 63
        Set_Data1(22) = 66
        Set_Data1(23) = 69
        Set_Data1(24) = 72
        Set_Data1(25) = 75
        Set_Data1(26) = 78
        Set_Data1(27) = 81
        Set_Data1(28) = 84
        Set_Data1(29) = 87
        Set_Data1(30) = 90
        Set_Data1(31) = 93
        Set_Data1(32) = 96
        Set_Data1(33) = 99
        Set_Data1(34) = 102
        Set_Data1(35) = 105
        Set_Data1(36) = 108
        Set_Data1(37) = 111
        Set_Data1(38) = 114
        Set_Data1(39) = 117
        Set_Data1(40) = 120
        Set_Data1(41) = 123
        Set_Data1(42) = 126
        Set_Data1(43) = 129
        Set_Data1(44) = 132
        Set_Data1(45) = 135
        Set_Data1(46) = 138
        Set_Data1(47) = 141
        Set_Data1(48) = 144
        Set_Data1(49) = 147
        Set_Data1(50) = 150
        Set_Data1(51) = 153
        Set_Data1(52) = 156
        Set_Data1(53) = 159
        Set_Data1(54) = 162
        Set_Data1(55) = 165
        Set_Data1(56) = 168
        Set_Data1(57) = 171
        Set_Data1(58) = 174
        Set_Data1(59) = 177
        Set_Data1(60) = 180
        Set_Data1(61) = 183
        Set_Data1(62) = 186
        Set_Data1(63) = 189
        Set_Data1(64) = 192
        Set_Data1(65) = 195
        Set_Data1(66) = 198
        Set_Data1(67) = 201
        Set_Data1(68) = 204
        Set_Data1(69) = 207
        Set_Data1(70) = 210
        Set_Data1(71) = 213
        Set_Data1(72) = 216
        Set_Data1(73) = 219
        Set_Data1(74) = 222
        Set_Data1(75) = 225
        Set_Data1(76) = 228
        Set_Data1(77) = 231
        Set_Data1(78) = 234
        Set_Data1(79) = 237
        Set_Data1(80) = 240
        Set_Data1(81) = 243
        Set_Data1(82) = 246
        Set_Data1(83) = 249
        Set_Data1(84) = 252
        Set_Data1(85) = 255
        Set_Data1(86) = 258
        Set_Data1(87) = 261
        Set_Data1(88) = 264
        Set_Data1(89) = 267
        Set_Data1(90) = 270
        Set_Data1(91) = 273
        Set_Data1(92) = 276
        Set_Data1(93) = 279
        Set_Data1(94) = 282
        Set_Data1(95) = 285
        Set_Data1(96) = 288
        Set_Data1(97) = 291
        Set_Data1(98) = 294
        Set_Data1(99) = 297
        Set_Data1(100) = 300
        Set_Data1(101) = 303
        Set_Data1(102) = 306
        Set_Data1(103) = 309
        Set_Data1(104) = 312
        Set_Data1(105) = 315
        Set_Data1(106) = 318
        Set_Data1(107) = 321
        Set_Data1(108) = 324
        Set_Data1(109) = 327
        Set_Data1(110) = 330
        Set_Data1(111) = 333
        Set_Data1(112) = 336
        Set_Data1(113) = 339
        Set_Data1(114) = 342
        Set_Data1(115) = 345
        Set_Data1(116) = 348
        Set_Data1(117) = 351
        Set_Data1(118) = 354
        Set_Data1(119) = 357


        ' Slave entry i is 50000 + 50000 * sin(i * 3 degrees), rounded, so it ranges from 0 to
        ' 100000. For example, i = 10 gives 75000, i = 30 gives 100000 and i = 90 gives 0.
        Set_Data2(0) = 50000
        Set_Data2(1) = 52617
        Set_Data2(2) = 55226
        Set_Data2(3) = 57822
        Set_Data2(4) = 60396
        Set_Data2(5) = 62941
        Set_Data2(6) = 65451
        Set_Data2(7) = 67918
        Set_Data2(8) = 70337
        Set_Data2(9) = 72700
        Set_Data2(10) = 75000
        Set_Data2(11) = 77232
        Set_Data2(12) = 79389
        Set_Data2(13) = 81466
        Set_Data2(14) = 83457
        Set_Data2(15) = 85355
        Set_Data2(16) = 87157
        Set_Data2(17) = 88857
        Set_Data2(18) = 90451
        Set_Data2(19) = 91934
        Set_Data2(20) = 93301
        Set_Data2(21) = 94550
        Set_Data2(22) = 95677
        Set_Data2(23) = 96679
        Set_Data2(24) = 97553
        Set_Data2(25) = 98296
        Set_Data2(26) = 98907
        Set_Data2(27) = 99384
        Set_Data2(28) = 99726
        Set_Data2(29) = 99931
        Set_Data2(30) = 100000
        Set_Data2(31) = 99931
        Set_Data2(32) = 99726
        Set_Data2(33) = 99384
        Set_Data2(34) = 98907
        Set_Data2(35) = 98296
        Set_Data2(36) = 97553
        Set_Data2(37) = 96679
        Set_Data2(38) = 95677
        Set_Data2(39) = 94550
        Set_Data2(40) = 93301
        Set_Data2(41) = 91934
        Set_Data2(42) = 90451
        Set_Data2(43) = 88857
        Set_Data2(44) = 87157
        Set_Data2(45) = 85355
        Set_Data2(46) = 83457
        Set_Data2(47) = 81466
        Set_Data2(48) = 79389
        Set_Data2(49) = 77232
        Set_Data2(50) = 75000
        Set_Data2(51) = 72700
        Set_Data2(52) = 70337
        Set_Data2(53) = 67918
        Set_Data2(54) = 65451
        Set_Data2(55) = 62941
        Set_Data2(56) = 60396
        Set_Data2(57) = 57822
        Set_Data2(58) = 55226
        Set_Data2(59) = 52617
        Set_Data2(60) = 50000
        Set_Data2(61) = 47383
        Set_Data2(62) = 44774
        Set_Data2(63) = 42178
        Set_Data2(64) = 39604
        Set_Data2(65) = 37059
        Set_Data2(66) = 34549
        Set_Data2(67) = 32082
        Set_Data2(68) = 29663
        Set_Data2(69) = 27300
        Set_Data2(70) = 25000
        Set_Data2(71) = 22768
        Set_Data2(72) = 20611
        Set_Data2(73) = 18534
        Set_Data2(74) = 16543
        Set_Data2(75) = 14645
        Set_Data2(76) = 12843
        Set_Data2(77) = 11143
        Set_Data2(78) = 9549
        Set_Data2(79) = 8066
        Set_Data2(80) = 6699
        Set_Data2(81) = 5450
        Set_Data2(82) = 4323
        Set_Data2(83) = 3321
        Set_Data2(84) = 2447
        Set_Data2(85) = 1704
        Set_Data2(86) = 1093
        Set_Data2(87) = 616
        Set_Data2(88) = 274
        Set_Data2(89) = 69
        Set_Data2(90) = 0
        Set_Data2(91) = 69
        Set_Data2(92) = 274
        Set_Data2(93) = 616
        Set_Data2(94) = 1093
        Set_Data2(95) = 1704
        Set_Data2(96) = 2447
        Set_Data2(97) = 3321
        Set_Data2(98) = 4323
        Set_Data2(99) = 5450
        Set_Data2(100) = 6699
        Set_Data2(101) = 8066
        Set_Data2(102) = 9549
        Set_Data2(103) = 11143
        Set_Data2(104) = 12843
        Set_Data2(105) = 14645
        Set_Data2(106) = 16543
        Set_Data2(107) = 18534
        Set_Data2(108) = 20611
        Set_Data2(109) = 22768
        Set_Data2(110) = 25000
        Set_Data2(111) = 27300
        Set_Data2(112) = 29663
        Set_Data2(113) = 32082
        Set_Data2(114) = 34549
        Set_Data2(115) = 37059
        Set_Data2(116) = 39604
        Set_Data2(117) = 42178
        Set_Data2(118) = 44774
        Set_Data2(119) = 47383


        ' The count must be set before the loop, because the loop uses it to decide which slots
        ' get profile data and which get zeroed.
        DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) = 120

        ' All 128 slots are written for the chosen card, so the table arrays need room for index
        ' 127. Slots 120 to 127 are zeroed so no values from an earlier, longer table remain.
        For count = 0 To 127
            If count < DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
                DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, count) = Set_Data1(count)
                DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, count) = Set_Data2(count)
            Else
                DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, count) = 0
                DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, count) = 0
            End If
        Next count

        ' Reloads the form from the table just written, so the default profile appears at once.
        Call DisplayData()
    End Sub

End Class
