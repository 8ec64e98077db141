' Form code for an ECAM table page: it keeps one shared form instance, gates its ERC output radio
' handlers on the IsInitializing flag, and can load a built-in default table. Loading the form
' raises IsInitializing and refreshes the display through DisplayData with para_flag set to 1, and
' the close button clears the flag again. While the flag is set, choosing an ERC option writes
' Operate54a.ERC_Out for the axis in intChoiceAxisNo and resends that axis's whole home
' configuration to the PCI_8154 card. The default button fills the DB8152Operate54a master and
' slave tables for the card in intChoiceCardNo, then calls DisplayData to show them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class DB8152EcamTab54
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    ''' <summary>
    ''' Returns the shared instance, building a new one when none exists yet or the previous one was
    ''' disposed, so callers always receive a form object that is not disposed; the setter replaces
    ''' it without any check.
    ''' </summary>
    Public Shared Property DefInstance() As DB8152EcamTab54
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' m_InitializingDefInstance is True only for the duration of the constructor call
                ' and is reset as soon as it returns.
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

    ''' <summary>
    ''' Shared gate read by the ERC handlers, which do nothing unless it is True; Load sets it and
    ''' the close button clears it.
    ''' </summary>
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
        ' The flag is cleared through the shared DefInstance rather than through Me.
        DefInstance.IsInitializing = False
    End Sub

    Private Sub DB8152EcamTab54_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Raised first, so the ERC handlers are already active from the moment DisplayData starts.
        DefInstance.IsInitializing = True

        ' para_flag stays 1 only while DisplayData runs during load and is reset to 0 once it
        ' returns.
        para_flag = 1

        Call DisplayData()

        para_flag = 0
    End Sub

    Private Sub grp_ERC_output_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        ' sender is late-bound under Option Strict Off, so Checked is resolved at run time; only
        ' the button that becomes checked acts, so its partner turning off does not send a second
        ' configuration.
        If sender.Checked = True Then
            Operate54a.ERC_Out(intChoiceAxisNo) = 1
            ' Resends the axis's full home configuration, passing the stored mode, logic and EZ
            ' count values unchanged so that only the ERC output setting differs from before.
            PCI_8154.B_8154_set_home_config(intChoiceAxisNo, Operate54a.Home_mode(intChoiceAxisNo), Operate54a.org_logic(intChoiceAxisNo), Operate54a.ez_logic(intChoiceAxisNo), Operate54a.ez_count(intChoiceAxisNo), Operate54a.ERC_Out(intChoiceAxisNo))
        End If
    End Sub

    Private Sub grp_ERC_output_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not DefInstance.IsInitializing Then Exit Sub

        ' Mirrors the ERC 1 handler but stores 0 before resending the home configuration.
        If sender.Checked = True Then
            Operate54a.ERC_Out(intChoiceAxisNo) = 0
            PCI_8154.B_8154_set_home_config(intChoiceAxisNo, Operate54a.Home_mode(intChoiceAxisNo), Operate54a.org_logic(intChoiceAxisNo), Operate54a.ez_logic(intChoiceAxisNo), Operate54a.ez_count(intChoiceAxisNo), Operate54a.ERC_Out(intChoiceAxisNo))
        End If
    End Sub


    Private Sub DB8152EcamTab54_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
    End Sub

    Private Sub Btn_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Default.Click


        Dim count As Integer
        ' An upper bound of 119 gives 120 elements, indices 0 to 119, one per default table point.
        Dim masterData(119), slaveData(119) As Integer

        ' Entry 0 holds 360, while every other entry is 3 times its index, e.g. index 40 holds 120
        ' and index 119 holds 357, so the points step by 3 across a span of 360.
        masterData(0) = 360
        masterData(1) = 3
        masterData(2) = 6
        masterData(3) = 9
        masterData(4) = 12
        masterData(5) = 15
        masterData(6) = 18
        masterData(7) = 21
        masterData(8) = 24
        masterData(9) = 27
        masterData(10) = 30
        masterData(11) = 33
        masterData(12) = 36
        masterData(13) = 39
        masterData(14) = 42
        masterData(15) = 45
        masterData(16) = 48
        masterData(17) = 51
        masterData(18) = 54
        masterData(19) = 57
        masterData(20) = 60
        masterData(21) = 63
        masterData(22) = 66
        masterData(23) = 69
        masterData(24) = 72
        masterData(25) = 75
        masterData(26) = 78
        masterData(27) = 81
        masterData(28) = 84
        masterData(29) = 87
        masterData(30) = 90
        masterData(31) = 93
        masterData(32) = 96
        masterData(33) = 99
        masterData(34) = 102
        masterData(35) = 105
        masterData(36) = 108
        masterData(37) = 111
        masterData(38) = 114
        masterData(39) = 117
        masterData(40) = 120
        masterData(41) = 123
        masterData(42) = 126
        masterData(43) = 129
        masterData(44) = 132
        masterData(45) = 135
        masterData(46) = 138
        masterData(47) = 141
        masterData(48) = 144
        masterData(49) = 147
        masterData(50) = 150
        masterData(51) = 153
        masterData(52) = 156
        masterData(53) = 159
        masterData(54) = 162
        masterData(55) = 165
        masterData(56) = 168
        masterData(57) = 171
        masterData(58) = 174
        masterData(59) = 177
        masterData(60) = 180
        masterData(61) = 183
        masterData(62) = 186
        masterData(63) = 189
        masterData(64) = 192
        masterData(65) = 195
        masterData(66) = 198
        masterData(67) = 201
        masterData(68) = 204
        masterData(69) = 207
        masterData(70) = 210
        masterData(71) = 213
        masterData(72) = 216
        masterData(73) = 219
        masterData(74) = 222
        masterData(75) = 225
        masterData(76) = 228
        masterData(77) = 231
        masterData(78) = 234
        masterData(79) = 237
        masterData(80) = 240
        masterData(81) = 243
        masterData(82) = 246
        masterData(83) = 249
        masterData(84) = 252
        masterData(85) = 255
        masterData(86) = 258
        masterData(87) = 261
        masterData(88) = 264
        masterData(89) = 267
        masterData(90) = 270
        masterData(91) = 273
        masterData(92) = 276
        masterData(93) = 279
        masterData(94) = 282
        masterData(95) = 285
        masterData(96) = 288
        masterData(97) = 291
        masterData(98) = 294
        masterData(99) = 297
        masterData(100) = 300
        masterData(101) = 303
        masterData(102) = 306
        masterData(103) = 309
        masterData(104) = 312
        masterData(105) = 315
        masterData(106) = 318
        masterData(107) = 321
        masterData(108) = 324
        masterData(109) = 327
        masterData(110) = 330
        masterData(111) = 333
        masterData(112) = 336
        masterData(113) = 339
        masterData(114) = 342
        masterData(115) = 345
        masterData(116) = 348
        masterData(117) = 351
        masterData(118) = 354
        masterData(119) = 357


        ' Slave values follow 50000 + 50000 × sin(master in degrees), rounded: index 10 (master
        ' 30) gives 75000, index 30 (master 90) peaks at 100000, index 60 returns to 50000 and
        ' index 90 (master 270) drops to 0.
        slaveData(0) = 50000
        slaveData(1) = 52617
        slaveData(2) = 55226
        slaveData(3) = 57822
        slaveData(4) = 60396
        slaveData(5) = 62941
        slaveData(6) = 65451
        slaveData(7) = 67918
        slaveData(8) = 70337
        slaveData(9) = 72700
        slaveData(10) = 75000
        slaveData(11) = 77232
        slaveData(12) = 79389
        slaveData(13) = 81466
        slaveData(14) = 83457
        slaveData(15) = 85355
        slaveData(16) = 87157
        slaveData(17) = 88857
        slaveData(18) = 90451
        slaveData(19) = 91934
        slaveData(20) = 93301
        slaveData(21) = 94550
        slaveData(22) = 95677
        slaveData(23) = 96679
        slaveData(24) = 97553
        slaveData(25) = 98296
        slaveData(26) = 98907
        slaveData(27) = 99384
        slaveData(28) = 99726
        slaveData(29) = 99931
        slaveData(30) = 100000
        slaveData(31) = 99931
        slaveData(32) = 99726
        slaveData(33) = 99384
        slaveData(34) = 98907
        slaveData(35) = 98296
        slaveData(36) = 97553
        slaveData(37) = 96679
        slaveData(38) = 95677
        slaveData(39) = 94550
        slaveData(40) = 93301
        slaveData(41) = 91934
        slaveData(42) = 90451
        slaveData(43) = 88857
        slaveData(44) = 87157
        slaveData(45) = 85355
        slaveData(46) = 83457
        slaveData(47) = 81466
        slaveData(48) = 79389
        slaveData(49) = 77232
        slaveData(50) = 75000
        slaveData(51) = 72700
        slaveData(52) = 70337
        slaveData(53) = 67918
        slaveData(54) = 65451
        slaveData(55) = 62941
        slaveData(56) = 60396
        slaveData(57) = 57822
        slaveData(58) = 55226
        slaveData(59) = 52617
        slaveData(60) = 50000
        slaveData(61) = 47383
        slaveData(62) = 44774
        slaveData(63) = 42178
        slaveData(64) = 39604
        slaveData(65) = 37059
        slaveData(66) = 34549
        slaveData(67) = 32082
        slaveData(68) = 29663
        slaveData(69) = 27300
        slaveData(70) = 25000
        slaveData(71) = 22768
        slaveData(72) = 20611
        slaveData(73) = 18534
        slaveData(74) = 16543
        slaveData(75) = 14645
        slaveData(76) = 12843
        slaveData(77) = 11143
        slaveData(78) = 9549
        slaveData(79) = 8066
        slaveData(80) = 6699
        slaveData(81) = 5450
        slaveData(82) = 4323
        slaveData(83) = 3321
        slaveData(84) = 2447
        slaveData(85) = 1704
        slaveData(86) = 1093
        slaveData(87) = 616
        slaveData(88) = 274
        slaveData(89) = 69
        slaveData(90) = 0
        slaveData(91) = 69
        slaveData(92) = 274
        slaveData(93) = 616
        slaveData(94) = 1093
        slaveData(95) = 1704
        slaveData(96) = 2447
        slaveData(97) = 3321
        slaveData(98) = 4323
        slaveData(99) = 5450
        slaveData(100) = 6699
        slaveData(101) = 8066
        slaveData(102) = 9549
        slaveData(103) = 11143
        slaveData(104) = 12843
        slaveData(105) = 14645
        slaveData(106) = 16543
        slaveData(107) = 18534
        slaveData(108) = 20611
        slaveData(109) = 22768
        slaveData(110) = 25000
        slaveData(111) = 27300
        slaveData(112) = 29663
        slaveData(113) = 32082
        slaveData(114) = 34549
        slaveData(115) = 37059
        slaveData(116) = 39604
        slaveData(117) = 42178
        slaveData(118) = 44774
        slaveData(119) = 47383


        ' The count is set before the loop because the loop compares each index against it to
        ' decide which entries receive data.
        DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) = 120

        ' Writes indices 0 to 127 of the card's table: indices below the count of 120 take the
        ' default points and the rest are zeroed, so no earlier points remain past the end. The
        ' count check also keeps reads of masterData and slaveData within their 120 elements; a
        ' count above 120 would raise an index out of range error.
        For count = 0 To 127
            If count < DB8152Operate54a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
                DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, count) = masterData(count)
                DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, count) = slaveData(count)
            Else
                DB8152Operate54a.DB8152_Ecam_Table_Master(intChoiceCardNo, count) = 0
                DB8152Operate54a.DB8152_Ecam_Table_Slave(intChoiceCardNo, count) = 0
            End If
        Next count

        ' Refreshes the display so it shows the new table values.
        Call DisplayData()
    End Sub

End Class
