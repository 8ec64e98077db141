' Loads and saves the per-card settings of the DB8152 form by reading and writing two INI files
' under WinDir, with one "CardN" section per card. Only cards whose entry in CARDS_PCI_8154_Status
' is True are touched. Signal polarity and encoder pulse-format settings go to 8154.ini, and
' motion, interrupt, compare and ECAM-table settings go to 8154MC.ini. Load_Config54 and
' Save_Config54 use the same file, section and key names, so saving and then loading gives back
' the same values. Both methods share the DesFile variable and reassign it before each file's
' loop, so the file used depends on the order of the statements.
Option Strict Off
Option Explicit On
Partial Friend Class DB8152Operate54
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Per-card motion settings indexed by card number, stored in 8154MC.ini and private to this
    ''' form. Bound 16 gives indices 0 to 16.
    ''' </summary>
    Dim DB8152_ERC_On(16) As Integer
    Dim DB8152_Mode(16) As Integer
    Dim DB8152_ECAM_Mode(16) As Integer
    Dim DB8152_SRST_Point(16) As Integer
    Dim DB8152_Distance(16) As Integer
    Dim DB8152_Velocity(16) As Integer
    ''' <summary>
    ''' Loaded with a default of 5000 when 8154MC.ini has no DB8152_Int_timeout key for the card.
    ''' </summary>
    Dim DB8152_Int_timeout(16) As Integer
    ''' <summary>
    ''' Four interrupt enable flags plus an error enable flag. Load defaults them to 1, 1, 0, 0 and
    ''' 1 for int1 to int4 and err.
    ''' </summary>
    Dim DB8152_int1_enable(16) As Integer
    Dim DB8152_int2_enable(16) As Integer
    Dim DB8152_int3_enable(16) As Integer
    Dim DB8152_int4_enable(16) As Integer
    Dim DB8152_err_enable(16) As Integer
    ''' <summary>
    ''' Interrupt factor values, with load defaults of 12, 13, 2 and 3 for int1 to int4. They are
    ''' stored and restored as plain integers and not checked here.
    ''' </summary>
    Dim DB8152_int1_factor(16) As Integer
    Dim DB8152_int2_factor(16) As Integer
    Dim DB8152_int3_factor(16) As Integer
    Dim DB8152_int4_factor(16) As Integer

    ''' <summary>
    ''' The polarity and pulse-mode arrays below are Public, so other code can read or change them
    ''' between a load and a save. Each is indexed by card number and stored in 8154.ini.
    ''' </summary>
    Public DB8152_emg_logic(16) As Integer '< EMG极性
    Public DB8152_ell_logic(16) As Integer '< ELL极性
    Public DB8152_org_logic(16) As Integer '< ORG极性
    Public DB8152_alm_logic(16) As Integer '< ALM极性
    Public DB8152_inp_logic(16) As Integer '< INP极性
    Public DB8152_ez_logic(16) As Integer '< EZa/EZb极性
    Public DB8152_erc_logic(16) As Integer '< ERC极性
    Public DB8152_Slave_outmode(16) As Integer '< Slave motion 通过PA/PB方向信号输出的信号形式
    Public DB8152_Master_Iptmode(16) As Integer  '< Master motion 通过PA/PB方向设置Master输入辅助编码器的脉冲形式
    Public DB8152_Slave_Iptmode(16) As Integer '< Slave motion 通过PA/PB方向设置Slave输入辅助编码器的脉冲形式
    ''' <summary>
    ''' Compare settings are two-dimensional: the first index is the card and the second is compare
    ''' channel 0 to 7. The eight channels match the loops over i = 0 To 7, and each cell is stored
    ''' under a key with the channel number appended, e.g. "DB8152_rcmpa3".
    ''' </summary>
    Public DB8152_cmp_enable(16, 7) As Integer '< CMP0 enable
    Public DB8152_rcmpa(16, 7) As Integer '< CMP0 a
    Public DB8152_rcmpamode(16, 7) As Integer '< CMP0 a_mode
    Public DB8152_rcmpb(16, 7) As Integer '< CMP0 b
    Public DB8152_rcmpbmode(16, 7) As Integer '< CMP0 b_mode
    Public DB8152_cmp_logic(16, 7) As Integer '< CMP0 逻辑电平
    ''' <summary>
    ''' ECAM table rows 0 to 127 per card, with master and slave values kept at the same row index.
    ''' Each row is stored as keys such as "DB8152_Ecam_Table_Master5" and
    ''' "DB8152_Ecam_Table_Slave5".
    ''' </summary>
    Public DB8152_Ecam_Table_Master(16, 127) As Integer '< ECAM 表格中主轴数据
    Public DB8152_Ecam_Table_Slave(16, 127) As Integer '< ECAM 表格中从轴数据
    ''' <summary>
    ''' Holds the count stored with the table. Load defaults it to 1, which matches the single
    ''' default row 0 of [360, 20000].
    ''' </summary>
    Public DB8152_Ecam_Table_Count(16) As Integer '< ECAM 表格个数


    ''' <summary>
    ''' Fills every per-card array from the two INI files. A key that is absent from a file falls
    ''' back to the hard-coded default passed as TmpVal, so a first run with no files still yields a
    ''' complete configuration.
    ''' </summary>
    Public Sub Load_Config54()
        Dim TmpStr As String
        Dim TmpVal As String
        Dim ret As Long
        Dim CardNo As Integer
        Dim i As Integer
        Dim Elem As String
        Dim TmpTitle As String
        Dim oldcur As System.Windows.Forms.Cursor
        ' Keeps the current cursor so it can be restored after the many file reads. No Try block
        ' surrounds the reads, so an exception leaves the method before that restore runs.
        oldcur = Cursor
        Cursor = Cursors.WaitCursor
        ' Selects the polarity file. This assignment must come before the first loop, because
        ' every GetPrivateProfileString call below reads DesFile.
        DesFile = WinDir & "\8154.ini"
        ' Cards whose status entry is not True are skipped entirely, so their array slots keep
        ' whatever values they already held.
        For CardNo = 0 To MAX_CARDS_PCI_8154 - 1
            If (CARDS_PCI_8154_Status(CardNo) = True) Then
                ' The section name is "Card" followed by the card number, e.g. "Card2".
                ' Save_Config54 builds the same text with CStr, so both methods address the same
                ' section.
                TmpTitle = "Card" & CardNo
                ' Each read gets a new buffer filled with null characters, so text from the
                ' previous key cannot carry into this one.
                TmpStr = New String(Chr(0), 255)
                ' Default returned when the key is missing. EMG logic is the only polarity that
                ' defaults to 1, and the others below default to 0.
                TmpVal = "1"
                Elem = "DB8152_emg_logic"
                ' The return value is stored in ret but never checked. Success and failure are not
                ' told apart, and the buffer text alone decides the result.
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                ' CInt converts the returned text to an integer. A non-numeric entry in the file
                ' makes CInt throw, which ends the whole load.
                DB8152_emg_logic(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_ell_logic"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_ell_logic(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_org_logic"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_org_logic(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_alm_logic"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_alm_logic(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_inp_logic"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_inp_logic(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_ez_logic"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_ez_logic(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_erc_logic"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_erc_logic(CardNo) = CInt(TmpStr)

                ' The slave output mode defaults to 4, unlike the 0 used by the polarity keys.
                TmpStr = New String(Chr(0), 255)
                TmpVal = "4"
                Elem = "DB8152_Slave_outmode"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Slave_outmode(CardNo) = CInt(TmpStr)

                ' The master and slave encoder input modes both default to 3.
                TmpStr = New String(Chr(0), 255)
                TmpVal = "3"
                Elem = "DB8152_Master_Iptmode"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Master_Iptmode(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "3"
                Elem = "DB8152_Slave_Iptmode"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Slave_Iptmode(CardNo) = CInt(TmpStr)
            End If
        Next CardNo

        ' Switches DesFile to the motion settings file. The second loop re-checks card status and
        ' rebuilds the section name in the same way, so both files have matching "CardN" sections.
        DesFile = WinDir & "\8154MC.ini"
        For CardNo = 0 To MAX_CARDS_PCI_8154 - 1
            If (CARDS_PCI_8154_Status(CardNo) = True) Then
                TmpTitle = "Card" & CardNo

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_ERC_On"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_ERC_On(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_Mode"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Mode(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_Slave_Motion_Mode"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                ' DB8152_Slave_Motion_Mode is filled here like the form's own arrays. It is not
                ' declared in this partial class but is indexed by card number in the same way.
                DB8152_Slave_Motion_Mode(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_ECAM_Mode"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_ECAM_Mode(CardNo) = CInt(TmpStr)

                ' Defaults: SRST point 100, distance 10000 and velocity 1000. For example, if card
                ' 2 has no DB8152_Velocity key, DB8152_Velocity(2) becomes 1000.
                TmpStr = New String(Chr(0), 255)
                TmpVal = "100"
                Elem = "DB8152_SRST_Point"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_SRST_Point(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "10000"
                Elem = "DB8152_Distance"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Distance(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "1000"
                Elem = "DB8152_Velocity"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Velocity(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "5000"
                Elem = "DB8152_Int_timeout"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Int_timeout(CardNo) = CInt(TmpStr)

                ' Only int1, int2 and the error interrupt default to enabled, so a fresh card
                ' starts with two interrupt sources and error reporting on.
                TmpStr = New String(Chr(0), 255)
                TmpVal = "1"
                Elem = "DB8152_int1_enable"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_int1_enable(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "1"
                Elem = "DB8152_int2_enable"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_int2_enable(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_int3_enable"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_int3_enable(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "0"
                Elem = "DB8152_int4_enable"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_int4_enable(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "1"
                Elem = "DB8152_err_enable"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_err_enable(CardNo) = CInt(TmpStr)

                ' The factor defaults (12, 13, 2, 3) are taken as they are and are not checked
                ' against the enable flags.
                TmpStr = New String(Chr(0), 255)
                TmpVal = "12"
                Elem = "DB8152_int1_factor"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_int1_factor(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "13"
                Elem = "DB8152_int2_factor"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_int2_factor(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "2"
                Elem = "DB8152_int3_factor"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_int3_factor(CardNo) = CInt(TmpStr)

                TmpStr = New String(Chr(0), 255)
                TmpVal = "3"
                Elem = "DB8152_int4_factor"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_int4_factor(CardNo) = CInt(TmpStr)

                ' Reads the six compare values for each channel 0 to 7, 48 keys per card, all
                ' defaulting to 0.
                For i = 0 To 7
                    Elem = "DB8152_cmp_enable" & CStr(i)
                    TmpStr = New String(Chr(0), 255)
                    TmpVal = "0"
                    ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                    DB8152_cmp_enable(CardNo, i) = CInt(TmpStr)

                    Elem = "DB8152_rcmpa" & CStr(i)
                    TmpStr = New String(Chr(0), 255)
                    TmpVal = "0"
                    ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                    DB8152_rcmpa(CardNo, i) = CInt(TmpStr)

                    Elem = "DB8152_rcmpamode" & CStr(i)
                    TmpStr = New String(Chr(0), 255)
                    TmpVal = "0"
                    ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                    DB8152_rcmpamode(CardNo, i) = CInt(TmpStr)

                    Elem = "DB8152_rcmpb" & CStr(i)
                    TmpStr = New String(Chr(0), 255)
                    TmpVal = "0"
                    ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                    DB8152_rcmpb(CardNo, i) = CInt(TmpStr)

                    Elem = "DB8152_rcmpbmode" & CStr(i)
                    TmpStr = New String(Chr(0), 255)
                    TmpVal = "0"
                    ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                    DB8152_rcmpbmode(CardNo, i) = CInt(TmpStr)

                    Elem = "DB8152_cmp_logic" & CStr(i)
                    TmpStr = New String(Chr(0), 255)
                    TmpVal = "0"
                    ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                    DB8152_cmp_logic(CardNo, i) = CInt(TmpStr)

                Next i

                ' Row 0 is read separately because its defaults (360 master, 20000 slave) differ
                ' from the 0 used for every other row.
                Elem = "DB8152_Ecam_Table_Master0"
                TmpStr = New String(Chr(0), 255)
                TmpVal = "360"   ' 默认设置为 [360, 20000 ]  
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Ecam_Table_Master(CardNo, 0) = CInt(TmpStr)

                Elem = "DB8152_Ecam_Table_Slave0"
                TmpStr = New String(Chr(0), 255)
                TmpVal = "20000"   ' 默认设置为 [360, 20000 ]  
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Ecam_Table_Slave(CardNo, 0) = CInt(TmpStr)

                ' Rows 1 to 127 default to 0, so a missing file gives a table whose only nonzero
                ' row is row 0.
                For i = 1 To 127
                    Elem = "DB8152_Ecam_Table_Master" & CStr(i)
                    TmpStr = New String(Chr(0), 255)
                    TmpVal = "0"
                    ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                    DB8152_Ecam_Table_Master(CardNo, i) = CInt(TmpStr)

                    Elem = "DB8152_Ecam_Table_Slave" & CStr(i)
                    TmpStr = New String(Chr(0), 255)
                    TmpVal = "0"
                    ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                    DB8152_Ecam_Table_Slave(CardNo, i) = CInt(TmpStr)
                Next i

                ' The count is read last and on its own, and it is not checked against the rows
                ' loaded above.
                Elem = "DB8152_Ecam_Table_Count"
                TmpStr = New String(Chr(0), 255)
                TmpVal = "1"
                ret = GetPrivateProfileString(TmpTitle, Elem, TmpVal, TmpStr, 256, DesFile)
                DB8152_Ecam_Table_Count(CardNo) = CInt(TmpStr)
            End If
        Next CardNo

        ' Puts back the cursor saved on entry. This is reached only when every read and conversion
        ' succeeded.
        Cursor = oldcur
    End Sub


    ''' <summary>
    ''' Writes the current array values back to the same two files, key for key, mirroring
    ''' Load_Config54. WritePrivateProfileString adds missing sections and keys, so this also
    ''' creates entries that were absent.
    ''' </summary>
    Public Sub Save_Config54()

        Dim CardNo As Integer
        Dim i As Integer
        Dim TmpStr As String
        Dim ret As Long

        Dim TmpTitle As String
        Dim Elem As String

        Dim oldcur As System.Windows.Forms.Cursor

        oldcur = Cursor
        Cursor = Cursors.WaitCursor
        ' As in Load_Config54, DesFile is set to the polarity file before the first loop and
        ' reassigned before the second.
        DesFile = WinDir & "\8154.ini"

        For CardNo = 0 To MAX_CARDS_PCI_8154 - 1
            ' Only present cards are written, so sections for absent cards are left as they are in
            ' the file.
            If (CARDS_PCI_8154_Status(CardNo) = True) Then
                ' CStr(CardNo) gives the same "CardN" text as the string concatenation used in the
                ' load.
                TmpTitle = "Card" & CStr(CardNo)

                Elem = "DB8152_emg_logic"
                ' With Option Strict Off the Integer is converted to its decimal string when
                ' assigned to TmpStr, e.g. 1 becomes "1". CInt in the load reverses this
                ' conversion.
                TmpStr = DB8152_emg_logic(CardNo)
                ' As in the load, ret is assigned but not tested, so a failed write is not
                ' reported.
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_ell_logic"
                TmpStr = DB8152_ell_logic(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)
                Elem = "DB8152_org_logic"
                TmpStr = DB8152_org_logic(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)
                Elem = "DB8152_alm_logic"
                TmpStr = DB8152_alm_logic(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)
                Elem = "DB8152_inp_logic"
                TmpStr = DB8152_inp_logic(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_ez_logic"
                TmpStr = DB8152_ez_logic(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_erc_logic"
                TmpStr = DB8152_erc_logic(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_Slave_outmode"
                TmpStr = DB8152_Slave_outmode(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_Master_Iptmode"
                TmpStr = DB8152_Master_Iptmode(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_Slave_Iptmode"
                TmpStr = DB8152_Slave_Iptmode(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)
            End If
        Next CardNo

        ' Second pass writing motion, interrupt, compare and ECAM settings to 8154MC.ini for each
        ' present card.
        DesFile = WinDir & "\8154MC.ini"
        For CardNo = 0 To MAX_CARDS_PCI_8154 - 1
            If (CARDS_PCI_8154_Status(CardNo) = True) Then
                TmpTitle = "Card" & CStr(CardNo)
                Elem = "DB8152_ERC_On"
                TmpStr = DB8152_ERC_On(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_Mode"
                TmpStr = DB8152_Mode(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_Slave_Motion_Mode"
                TmpStr = DB8152_Slave_Motion_Mode(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_ECAM_Mode"
                TmpStr = DB8152_ECAM_Mode(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_SRST_Point"
                TmpStr = DB8152_SRST_Point(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_Distance"
                TmpStr = DB8152_Distance(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_Velocity"
                TmpStr = DB8152_Velocity(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_Int_timeout"
                TmpStr = DB8152_Int_timeout(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_int1_enable"
                TmpStr = DB8152_int1_enable(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_int2_enable"
                TmpStr = DB8152_int2_enable(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_int3_enable"
                TmpStr = DB8152_int3_enable(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_int4_enable"
                TmpStr = DB8152_int4_enable(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_err_enable"
                TmpStr = DB8152_err_enable(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_int1_factor"
                TmpStr = DB8152_int1_factor(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_int2_factor"
                TmpStr = DB8152_int2_factor(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_int3_factor"
                TmpStr = DB8152_int3_factor(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                Elem = "DB8152_int4_factor"
                TmpStr = DB8152_int4_factor(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                ' Writes the 48 compare keys per card, matching the names the load builds for
                ' channels 0 to 7.
                For i = 0 To 7
                    Elem = "DB8152_cmp_enable" & CStr(i)
                    TmpStr = DB8152_cmp_enable(CardNo, i)
                    ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                    Elem = "DB8152_rcmpa" & CStr(i)
                    TmpStr = DB8152_rcmpa(CardNo, i)
                    ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                    Elem = "DB8152_rcmpamode" & CStr(i)
                    TmpStr = DB8152_rcmpamode(CardNo, i)
                    ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                    Elem = "DB8152_rcmpb" & CStr(i)
                    TmpStr = DB8152_rcmpb(CardNo, i)
                    ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                    Elem = "DB8152_rcmpbmode" & CStr(i)
                    TmpStr = DB8152_rcmpbmode(CardNo, i)
                    ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                    Elem = "DB8152_cmp_logic" & CStr(i)
                    TmpStr = DB8152_cmp_logic(CardNo, i)
                    ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)
                Next i

                ' All 128 rows are written whatever the count is. For example, with a count of 3,
                ' rows 3 to 127 are still saved and will be read back unchanged.
                For i = 0 To 127
                    Elem = "DB8152_Ecam_Table_Master" & CStr(i)
                    TmpStr = DB8152_Ecam_Table_Master(CardNo, i)
                    ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)

                    Elem = "DB8152_Ecam_Table_Slave" & CStr(i)
                    TmpStr = DB8152_Ecam_Table_Slave(CardNo, i)
                    ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)
                Next i

                ' The count is saved after the table, as a separate key in the same card section.
                Elem = "DB8152_Ecam_Table_Count"
                TmpStr = DB8152_Ecam_Table_Count(CardNo)
                ret = WritePrivateProfileString(TmpTitle, Elem, TmpStr, DesFile)
            End If
        Next CardNo

        ' Restores the cursor saved on entry, after both files have been written.
        Cursor = oldcur
    End Sub


End Class
