' Holds the program's shared state and shared routines: hardware status constants, Win32
' declarations for profile files and threads, one shared instance of each form, and the current
' card and axis selection. The selection routines step through cards and axes, skipping cards
' whose flag in a status array is False. Whenever they land on a new card, they refresh the
' tree-view form's labels. CARDS_Status turns a card-presence bit mask into such a status array,
' the count of cards found, and the highest index plus one. The display routines use
' ChoiceCardType to decide which driver module to query, so it must be set before they run.
Option Strict Off
Option Explicit On
Module [Global]
    '自訂STRUCTURE
    Public Structure PCI_INFO
        '最大使用筆數為12筆
        <VBFixedArray(MAX_PCI_CARDS - 1)> Dim baseAddr() As Integer
        <VBFixedArray(MAX_PCI_CARDS - 1)> Dim lcrAddr() As Integer
        <VBFixedArray(MAX_PCI_CARDS - 1)> Dim irqNo() As Integer

        ''' <summary>
        ''' VBFixedArray only records the intended bound of 11. The three arrays stay Nothing until
        ''' this runs and ReDims each to 12 elements (indices 0 to 11). Call it on every new
        ''' PCI_INFO value before indexing any of its arrays.
        ''' </summary>
        Public Sub Initialize()
            ReDim baseAddr(MAX_PCI_CARDS - 1)
            ReDim lcrAddr(MAX_PCI_CARDS - 1)
            ReDim irqNo(MAX_PCI_CARDS - 1)
        End Sub
    End Structure
    '/* constant declaration in motion chip */
    Public Const MAX_PCI_CARDS As Integer = 12
    '	/*****<Error code filed> Start *****/
    Public Const HIGH As Integer = 1
    Public Const LOW As Integer = 0
    '	/*****<Error code filed> Start *****/
    Public io_sts As Integer
    '软件错误代码
    Public Const ERR_NoError As Integer = 0
    ''' <summary>
    ''' Error codes run as consecutive integers from ERR_NoError (0) to ERR_GetIntError (20). A
    ''' status of zero therefore means success and any nonzero value names one failure.
    ''' </summary>
    Public Const ERR_BoardNoInit As Integer = 1
    Public Const ERR_InvalidBoardNumber As Integer = 2
    '/*****<Error code filed> Start *****/
    Public Const ERR_InitializedBoardNumber As Integer = 3
    Public Const ERR_BaseAddressError As Integer = 4
    '/*****<Error code filed> End *****/
    Public Const ERR_BaseAddressConflict As Integer = 5
    Public Const ERR_DuplicateBoardSetting As Integer = 6
    Public Const ERR_DuplicateIrqSetting As Integer = 7
    Public Const ERR_PCIBiosNotExist As Integer = 8
    Public Const ERR_PCIIrqNotExist As Integer = 9
    '/*****<Error code filed> End *****/
    Public Const ERR_PCICardNotExist As Integer = 10
    Public Const ERR_InputAxisError As Integer = 11
    Public Const ERR_SetVelError As Integer = 12
    Public Const ERR_SetAccError As Integer = 13
    Public Const ERR_SetDecError As Integer = 14
    ''' <summary>
    ''' ERR_SetPosError (15) is also the last index that CARDS_Status and CARDS_Status_Old visit.
    ''' Changing its value changes how many card slots those loops fill.
    ''' </summary>
    Public Const ERR_SetPosError As Integer = 15
    Public Const ERR_SetRMDError As Integer = 16
    Public Const ERR_ClrPlsError As Integer = 17
    Public Const ERR_MoveError As Integer = 18
    Public Const ERR_GoHomeError As Integer = 19
    Public Const ERR_GetIntError As Integer = 20
    '	/* bit pattern of motion io */
    Public Const pos_limit As Integer = &H1 '&H0001
    ''' <summary>
    ''' Each mask is a single bit, from bit 0 (pos_limit) to bit 11 (inp_sts), so a motion I/O word
    ''' is tested with And. For example, a word of &amp;H81 gives nonzero results for pos_limit and
    ''' svon_sts and zero for every other mask.
    ''' </summary>
    Public Const neg_limit As Integer = &H2 '&H0002
    Public Const psd_switch As Integer = &H4 '&H0004
    Public Const nsd_switch As Integer = &H8 '&H0008
    Public Const org_limit As Integer = &H10 '&H0010
    Public Const idx_switch As Integer = &H20 '&H0020
    Public Const alm_switch As Integer = &H40 '&H0040
    Public Const svon_sts As Integer = &H80 '&H0080
    Public Const rdy_sts As Integer = &H100 '&H0100
    Public Const int_sts As Integer = &H200 '&H0200 /* 8102 PCI motion interrupt NO use this flag*/
    Public Const erc_sts As Integer = &H400 '&H0400
    Public Const inp_sts As Integer = &H800 '&H0800
    ''' <summary>
    ''' These six codes (0 to 5) are plain values, not bit flags, so they are compared with = rather
    ''' than And.
    ''' </summary>
    Public Const BUSY As Integer = 0
    Public Const DONE As Integer = 1
    Public Const POS_LIM As Integer = 2
    Public Const NEG_LIM As Integer = 3
    Public Const ORG_LIM As Integer = 4
    Public Const ALARM As Integer = 5
    ''' <summary>
    ''' Move-mode codes run from 1 to 5; none uses 0.
    ''' </summary>
    Public Const ABSOLUTE_MODE As Integer = 1
    Public Const RELATIVE_MODE As Integer = 2
    Public Const CONTINUOUS_MOVE_MODE As Integer = 3
    Public Const MANUAL_MOVE_MODE As Integer = 4
    Public Const home_move_mode2 As Integer = 5
    ''' <summary>
    ''' The ANSI entry points write into the String passed ByVal. The caller must pre-fill that
    ''' String to at least nSize characters, and the Integer returned is the number of characters
    ''' written.
    ''' </summary>
    Public Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer

    ''' <summary>
    ''' The returned buffer holds the section names separated by null characters, with an extra null
    ''' at the end. Callers split on Chr(0) and stop at the first empty piece.
    ''' </summary>
    Public Declare Function GetPrivateProfileSectionNames Lib "kernel32" Alias "GetPrivateProfileSectionNamesA" (ByVal lpszReturnBuffer As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Declare Function GetPrivateProfileSection Lib "kernel32" Alias "GetPrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' This overload takes the key as an Integer. Passing 0 sends a null key, and Windows then
    ''' returns every key name in the section instead of a single value.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As Integer, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' This overload's Integer lpString lets 0 be passed as a null value, which Windows treats as a
    ''' request to delete the key.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' With both key and value passed as Integer 0, Windows deletes the whole named section from
    ''' the file.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As Integer, ByVal lpString As Integer, ByVal lpFileName As String) As Integer
    Public WinDir As String
    Public DesFile As String
    Public Size_Renamed As Integer
    Public txtfrmhelp As String
    Public Declare Function WaitForMultipleObjects Lib "kernel32" (ByVal nCount As Integer, ByRef lpHandles As Integer, ByVal bWaitAll As Integer, ByVal dwMilliseconds As Integer) As Integer
    '// The ExitThread function ends the calling thread.
    Public Declare Sub ExitThread Lib "kernel32" (ByVal dwExitCode As Integer)
    '// The ResetEvent function sets the specified event object to the nonsignaled state.
    Public Declare Function ResetEvent Lib "kernel32" (ByVal hEvent As Integer) As Integer
    ''' <summary>
    ''' The signature matches a thread start routine: one Integer parameter, with the Integer result
    ''' used as the thread exit code.
    ''' </summary>
    Public Delegate Function ProcWaitThreadDelegate(ByVal temp As Integer) As Integer
    ''' <summary>
    ''' The delegate passed as lpStartAddress is marshalled as a native function pointer. The
    ''' managed delegate object must stay referenced for as long as the thread can run, or the
    ''' garbage collector may reclaim it.
    ''' </summary>
    Public Declare Function CreateThread Lib "kernel32" (ByVal lpThreadAttributes As Integer, ByVal dwStackSize As Integer, ByVal lpStartAddress As ProcWaitThreadDelegate, ByVal lpParameter As Integer, ByVal dwCreationFlags As Integer, ByRef lpThreadId As Integer) As Integer
    '// The CloseHandle function closes an open object handle.
    Public Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer

    '
    'This variable declare the status of Card fond
    Public MAX_CARDS_PCI_8132 As Integer
    ''' <summary>
    ''' These are filled in the form CARDS_Status produces: the highest present card index plus one,
    ''' not the number of cards.
    ''' </summary>
    Public MAX_CARDS_PCI_8134 As Integer
    Public MAX_CARDS_PCI_8102 As Integer
    Public MAX_CARDS_PCI_8144 As Integer
    Public MAX_CARDS_PCI_8164 As Integer
    Public MAX_CARDS_PCI_8158 As Integer
    Public MAX_CARDS_PCI_8154 As Integer
    Public MAX_CARDS_PCI_8174 As Integer

    ''' <summary>
    ''' Counts of present cards per type, matching the value CARDS_Status returns.
    ''' </summary>
    Public Total_CARDS_PCI_8132 As Integer
    Public Total_CARDS_PCI_8134 As Integer
    Public Total_CARDS_PCI_8102 As Integer
    Public Total_CARDS_PCI_8144 As Integer
    Public Total_CARDS_PCI_8164 As Integer
    Public Total_CARDS_PCI_8158 As Integer
    Public Total_CARDS_PCI_8154 As Integer
    Public Total_CARDS_PCI_8174 As Integer

    ''' <summary>
    ''' Each array has 17 entries (0 to 16). CARDS_Status writes indices 0 to 15, and the selection
    ''' routines index these arrays by card number.
    ''' </summary>
    Public CARDS_PCI_8132_Status(16) As Boolean
    Public CARDS_PCI_8134_Status(16) As Boolean
    Public CARDS_PCI_8102_Status(16) As Boolean
    Public CARDS_PCI_8144_Status(16) As Boolean
    Public CARDS_PCI_8164_Status(16) As Boolean
    Public CARDS_PCI_8158_Status(16) As Boolean
    Public CARDS_PCI_8154_Status(16) As Boolean
    Public CARDS_PCI_8174_Status(16) As Boolean

    ''' <summary>
    ''' All detection flags start True.
    ''' </summary>
    Public Detect_CARDS_PCI_8132 As Boolean = True
    Public Detect_CARDS_PCI_8134 As Boolean = True
    Public Detect_CARDS_PCI_8102 As Boolean = True
    Public Detect_CARDS_PCI_8144 As Boolean = True
    Public Detect_CARDS_PCI_8164 As Boolean = True
    Public Detect_CARDS_PCI_8158 As Boolean = True
    Public Detect_CARDS_PCI_8154 As Boolean = True
    Public Detect_CARDS_PCI_8174 As Boolean = True
    '
    'This value is declare the return value of treenode choice
    Public TreeViewCardType As String = ""
    ''' <summary>
    ''' These strings start empty and remain empty until another part of the program assigns them.
    ''' </summary>
    Public TreeViewCardNo As String = ""
    Public TreeViewAxisNo As String = ""
    '
    '//For control panel display axis button or choice
    '
    Public ChoiceCardType As String = ""
    ''' <summary>
    ''' ChoiceCardType decides which Case runs in DisplayCardInfo and DisplayCardInfoWithCardNo. An
    ''' empty or unknown value leaves the labels cleared.
    ''' </summary>
    Public ChoiceCardNo As String = ""
    Public choiceAxisNo As String = ""
    ''' <summary>
    ''' intChoiceAxisNo counts axes across all cards, so card = intChoiceAxisNo \ intMaxChoiceAxis.
    ''' With 4 axes per card, axis 9 is on card 2.
    ''' </summary>
    Public intChoiceCardNo, intChoiceAxisNo As Integer
    ''' <summary>
    ''' Both limits must be set before stepping. intMaxChoiceCard is the number of card slots to
    ''' cycle through, and intMaxChoiceAxis is the number of axes per card.
    ''' </summary>
    Public intMaxChoiceCard, intMaxChoiceAxis As Integer

    ''' <summary>
    ''' Each form is created once, when the module is first used, and every caller shares the same
    ''' instance.
    ''' </summary>
    Public frmTreeView0 As New frmTreeView
    Public frmhelpa As New frmHelp
    Public Config32a As New Config32, Config34a As New Config34
    Public Config02a As New Config02, Config44a As New Config44
    Public Config64a As New Config64, Config58a As New Config58
    Public Config54a As New Config54, Config74a As New Config74
    Public Operate32a As New Operate32, Operate34a As New Operate34
    Public Operate02a As New Operate02, Operate44a As New Operate44
    Public Operate64a As New Operate64, Operate58a As New Operate58
    Public Operate54a As New Operate54, Operate74a As New Operate74
    Public twoaxisoperate02a As New twoaxisoperate02, twoaxisoperate32a As New twoaxisoperate32
    Public twoaxisoperate34a As New twoaxisoperate34, twoaxisoperate58a As New twoaxisoperate58
    Public twoaxisoperate64a As New twoaxisoperate64, twoaxisoperate54a As New twoaxisoperate54
    Public fouraxisoperate34a As New fouraxisoperate34, fouraxisoperate44a As New fouraxisoperate44
    Public fouraxisoperate58a As New fouraxisoperate58, fouraxisoperate64a As New fouraxisoperate64
    Public fouraxisoperate54a As New fouraxisoperate54
    Public TwoDMotion32a As New TwoDMotion32, TwoDMotion02a As New TwoDMotion02
    Public TwoDMotion58a As New TwoDMotion58, TwoDMotion54a As New TwoDMotion54
    Public TwoDMotion74a As New TwoDMotion74, XYInterpolation02a As New XYInterpolation02
    Public XYInterpolation64a As New XYInterpolation64
    Public bolCallBackProc As Boolean = False
    '
    '// frmPic Object start
    Public frmPic32a As New frmPic32
    Public frmPic34a As New frmPic34
    Public frmPic02a As New frmPic02
    Public frmPic44a As New frmPic44
    Public frmPic64a As New frmPic64
    Public frmPic58a As New frmPic58
    Public frmPic54a As New frmPic54
    Public frmPic74a As New frmPic74
    '
    '// frmPic Object end
    '
    Public DB8152Operate58a As New DB8152Operate58, DB8152Operate54a As New DB8152Operate54
    '
    Public bolfrmhelpa As Boolean = False
    '
    Public bolpulsecontinuous58, bolpulsecontinuous54 As Boolean
    Public bolConfig32a, bolConfig34a As Boolean
    Public bolConfig02a, bolConfig44a As Boolean
    Public bolConfig58a, bolConfig64a, bolConfig54a As Boolean
    Public bolConfig74a As Boolean
    Public bolOperate32a, bolOperate34a, bolOperate02a As Boolean
    Public bolOperate44a As Boolean
    Public bolOperate64a, bolOperate58a, bolOperate54a As Boolean
    Public bolOperate74a As Boolean
    Public boltwoaxisoperate02a, boltwoaxisoperate32a As Boolean
    Public boltwoaxisoperate34a, boltwoaxisoperate64a As Boolean
    Public boltwoaxisoperate58a, boltwoaxisoperate54a As Boolean
    Public bolfouraxisoperate34a, bolfouraxisoperate44a As Boolean
    Public bolfouraxisoperate58a, bolfouraxisoperate64a As Boolean
    Public bolfouraxisoperate54a As Boolean
    Public bolXYInterpolation02a, bolXYInterpolation64a As Boolean
    Public bolXYInterpolation54a As Boolean
    Public bolTwoDMotion32a, bolTwoDMotion02a As Boolean
    Public bolTwoDMotion58a, bolTwoDMotion54a As Boolean
    Public bolTwoDMotion74a As Boolean
    Public bolfrmPic32a, bolfrmPic34a, bolfrmPic02a As Boolean
    Public bolfrmPic44a As Boolean
    Public bolfrmPic64a, bolfrmPic58a, bolfrmPic54a As Boolean
    Public bolfrmPic74a As Boolean
    Public bolDB8152Operate58a, bolDB8152Operate54a As Boolean
    '//Project design note
    Public MOTIONCREATOR_Ver As String = "1.2"

    ''' <summary>
    ''' Advances to the next card whose status entry is True, wrapping past intMaxChoiceCard to card
    ''' 0. The global axis number moves by a whole card, so the axis keeps its position within the
    ''' card. The loop exits only on a True entry, so at least one entry below intMaxChoiceCard must
    ''' be True or the loop never ends.
    ''' </summary>
    Public Sub NextChoiceCardNo(ByVal CARDS_PCI_Status() As Boolean)
        Do
            intChoiceCardNo = intChoiceCardNo + 1
            intChoiceAxisNo = intChoiceAxisNo + intMaxChoiceAxis
            ' Example with 3 cards and 4 axes per card, starting at card 2, axis 9: the increment
            ' gives card 3, axis 13. Because 3 >= 3, this wraps to card 0 and axis 13 - 12 = 1,
            ' the same second axis on the first card.
            If intChoiceCardNo >= intMaxChoiceCard Then intChoiceCardNo = 0 : intChoiceAxisNo = intChoiceAxisNo - (intMaxChoiceAxis * intMaxChoiceCard)
            ' Only a present card stops the loop. Absent cards are skipped, while the axis offset
            ' keeps growing and wrapping.
            If CARDS_PCI_Status(intChoiceCardNo) = True Then
                ChoiceCardNo = "Card " & intChoiceCardNo
                DisplayCardInfoWithCardNo(intChoiceCardNo)
                Exit Do
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Advances the global axis number by one, derives its card by integer division, and hands off
    ''' to NextChoiceCardNo when that card is not present.
    ''' </summary>
    Public Sub NextCoiceAxisNo(ByVal CARDS_PCI_Status() As Boolean)
        intChoiceAxisNo = intChoiceAxisNo + 1
        ' Past the last axis of the last card, both counters return to zero. With 2 cards of 4
        ' axes, axis 7 steps to 8, which is >= 8, so card and axis both become 0.
        If intChoiceAxisNo >= (intMaxChoiceAxis * intMaxChoiceCard) Then intChoiceCardNo = 0 : intChoiceAxisNo = 0
        ' Guards the division: with intMaxChoiceAxis of 0 the card is forced to 0 instead of
        ' raising a divide-by-zero error.
        If intMaxChoiceAxis <> 0 Then intChoiceCardNo = intChoiceAxisNo \ intMaxChoiceAxis Else intChoiceCardNo = 0
        If CARDS_PCI_Status(intChoiceCardNo) = True Then
            ChoiceCardNo = "Card " & intChoiceCardNo : choiceAxisNo = "Axis " & intChoiceAxisNo
        Else
            ' Example with 2 cards of 4 axes and card 1 absent: axis 3 steps to 4, giving card 1.
            ' NextChoiceCardNo then moves to card 2 and axis 8, wraps to card 0 and axis 8 - 8 =
            ' 0, and refreshes the labels for card 0.
            NextChoiceCardNo(CARDS_PCI_Status)
        End If
    End Sub
    '
    Public Sub DisplayCardInfo()
        ' Refreshes the tree-view form's address, IRQ and version labels for card intChoiceCardNo.
        ' The card-type string picks the driver module to call. intBaseAddress and the IRQ holders
        ' for two card types are declared As Object and receive whatever the driver call writes
        ' back.
        Dim intBaseAddress As Object, intBaseAddress2, intIrqNo As Integer
        Dim intHV, intSV, intSV3, intDV As Integer
        Dim intSV_8132, intDV_8132 As Integer
        Dim intIrqNo_8132 As Object
        Dim intSV_8134, intDV_8134 As Integer
        Dim intIrqNo_8134 As Object
        ' Six labels are cleared first, so a card type that matches no Case shows blanks.
        ' SV_Label3 is not among them and keeps its old text in that case.
        frmTreeView0.Base_Address.Text = ""
        frmTreeView0.Base_Address2.Text = ""
        frmTreeView0.IRQ_Level.Text = ""
        frmTreeView0.HV_Label.Text = ""
        frmTreeView0.SV_Label.Text = ""
        frmTreeView0.DV_Label.Text = ""
        ' Only three Cases query a base address and IRQ. The others blank those fields and show
        ' version numbers only.
        Select Case ChoiceCardType
            Case "PCI-8132"
                Pci_8132.B_8132_Get_IRQ_Channel(intChoiceCardNo, intIrqNo_8132)
                Pci_8132.B_8132_Get_Base_Addr(intChoiceCardNo, intBaseAddress, intBaseAddress2)
                frmTreeView0.Base_Address.Text = Hex(intBaseAddress)
                frmTreeView0.Base_Address2.Text = Hex(intBaseAddress2)
                frmTreeView0.IRQ_Level.Text = Str(intIrqNo_8132)
                ' Version arguments come in different orders per driver: here hardware, then the
                ' SV value, then the DV value. Each label is filled from the variable in the
                ' matching position.
                Pci_8132.B_8132_version_info(intChoiceCardNo, intHV, intSV_8132, intDV_8132)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV_8132)
                frmTreeView0.DV_Label.Text = Str(intDV_8132)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8134"
                Pci_8134.W_8134_Get_IRQ_Channel(intChoiceCardNo, intIrqNo_8134)
                Pci_8134.W_8134_Get_Base_Addr(intChoiceCardNo, intBaseAddress)
                frmTreeView0.Base_Address.Text = Hex(intBaseAddress)
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = Str(intIrqNo_8134)
                Pci_8134.version_info(intChoiceCardNo, intHV, intSV_8134, intDV_8134)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV_8134)
                frmTreeView0.DV_Label.Text = Str(intDV_8134)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8102"
                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                ' This call takes the variables as hardware, DV, then SV, the reverse of the first
                ' two Cases.
                HSL_Motion.B_8102_get_version(intChoiceCardNo, intHV, intDV, intSV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.DV_Label.Text = Str(intDV)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8144"

                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                ' This call takes five outputs, with the hardware value in the third position. It
                ' is the only Case that fills SV_Label3 rather than blanking it.
                PCI_8144.B_8144_get_version(intChoiceCardNo, intSV, intSV3, intHV, intDV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.SV_Label3.Text = Str(intSV3)
                frmTreeView0.DV_Label.Text = Str(intDV)
            Case "PCI-8158"
                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                PCI_8158.B_8158_get_version(intChoiceCardNo, intHV, intDV, intSV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.DV_Label.Text = Str(intDV)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8154"
                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                PCI_8154.B_8154_get_version(intChoiceCardNo, intHV, intDV, intSV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.DV_Label.Text = Str(intDV)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8164"
                PCI_8164.B_8164_get_base_addr(intChoiceCardNo, intIrqNo)
                frmTreeView0.Base_Address.Text = Hex(intIrqNo)
                frmTreeView0.Base_Address2.Text = ""
                PCI_8164.B_8164_get_irq_channel(intChoiceCardNo, intIrqNo)
                frmTreeView0.IRQ_Level.Text = Str(intIrqNo)
                PCI_8164.B_8164_version_info(intChoiceCardNo, intHV, intSV, intDV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.DV_Label.Text = Str(intDV)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8174"
                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                ' The holders named for another card type are reused here only as spare Integers,
                ' passed in hardware, DV, SV order.
                PCI_8174.B_8174_get_version(intChoiceCardNo, intHV, intDV_8132, intSV_8132)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV_8132)
                frmTreeView0.DV_Label.Text = Str(intDV_8132)
                frmTreeView0.SV_Label3.Text = ""
        End Select
    End Sub
    ''' <summary>
    ''' Decodes a card-presence bit mask: bit n set means card n exists. It fills CARDS_PCI_Status
    ''' for indices 0 to 15, returns the number of set bits, and sets Max_CARDS_PCI_Status to the
    ''' highest set index plus one. With a mask of 0, the ByRef maximum is left unchanged and the
    ''' result is 0.
    ''' </summary>
    Public Function CARDS_Status(ByVal intCARDS_PCI_Status As Integer, ByRef Max_CARDS_PCI_Status As Integer, ByRef CARDS_PCI_Status() As Boolean) As Integer
        Dim TotalCards, intI As Integer
        TotalCards = 0
        intI = 0
        Do
            ' 2 ^ intI is a Double and is converted back to a whole number for the And. Example: a
            ' mask of 5 (binary 101) sets entries 0 and 2 to True and entry 1 to False, returns 2,
            ' and leaves the maximum at 3.
            If intCARDS_PCI_Status And (2 ^ intI) Then
                CARDS_PCI_Status(intI) = True : TotalCards = TotalCards + 1 : Max_CARDS_PCI_Status = intI + 1
            Else
                CARDS_PCI_Status(intI) = False
            End If
            intI = intI + 1
        Loop While intI <= ERR_SetPosError
        CARDS_Status = TotalCards
    End Function
    ''' <summary>
    ''' Treats the input as a plain card count rather than a mask: slots below the count become True
    ''' and the rest False. Example: a count of 3 gives slots 0 to 2 True, returns 3, and sets the
    ''' maximum to 3. Counts above 16 still fill only 16 slots.
    ''' </summary>
    Public Function CARDS_Status_Old(ByVal intCARDS_PCI_Status As Integer, ByRef Max_CARDS_PCI_Status As Integer, ByRef CARDS_PCI_Status() As Boolean) As Integer
        Dim TotalCards, intI As Integer
        TotalCards = 0
        intI = 0
        Do
            If intI < intCARDS_PCI_Status Then
                CARDS_PCI_Status(intI) = True : TotalCards = TotalCards + 1 : Max_CARDS_PCI_Status = intI + 1
            Else
                CARDS_PCI_Status(intI) = False
            End If
            intI = intI + 1
        Loop While intI <= ERR_SetPosError
        CARDS_Status_Old = TotalCards
    End Function
    ''' <summary>
    ''' Maps a motion status code from 0 to 21 to a readable phrase.
    ''' </summary>
    Public Function Check_io_sts(ByVal intsts As Integer) As String
        Dim temp As String = Nothing
        ' Any code outside 0 to 21 matches no Case and returns Nothing, not an empty string.
        Select Case intsts
            Case 0 : temp = "Normal stopped condition"
            Case 1 : temp = "Waiting for DR"
            Case 2 : temp = "Waiting for CSTA"
            Case 3 : temp = "Wait Internal Sync. Signal"
            Case 4 : temp = "Wait another axis to stop"
            Case 5 : temp = "Wait ERC timer completion"
            Case 6 : temp = "Wait Dircetion change timer completion"
            Case 7 : temp = "backlash corrcting"
            Case 8 : temp = "Wait PA/PB"
            Case 9 : temp = "At FA speed"
            Case 10 : temp = "At FL Speed"
            Case 11 : temp = "Accelerating"
            Case 12 : temp = "At FH Speed"
            Case 13 : temp = "Decelerating"
            Case 14 : temp = "Wait INP"
            Case 15 : temp = "Others(Controlling Start)"
            Case 16 : temp = "SALM"
            Case 17 : temp = "SPEL"
            Case 18 : temp = "SMEL"
            Case 19 : temp = "SEMG"
            Case 20 : temp = "SSTP"
            Case 21 : temp = "SERC"
        End Select
        Return temp
    End Function
    ''' <summary>
    ''' Same label refresh as DisplayCardInfo, but most Cases read the card number from the
    ''' parameter. NextChoiceCardNo calls it with the new intChoiceCardNo, which Option Strict Off
    ''' narrows to Short implicitly.
    ''' </summary>
    Public Sub DisplayCardInfoWithCardNo(ByVal CardNo As Short)
        Dim intBaseAddress As Object, intBaseAddress2, intIrqNo As Integer
        Dim intHV, intSV, intSV3, intDV As Integer
        Dim intSV_8132, intDV_8132 As Integer
        Dim intIrqNo_8132 As Object
        Dim intSV_8134, intDV_8134 As Integer
        Dim intIrqNo_8134 As Object
        frmTreeView0.Base_Address.Text = ""
        frmTreeView0.Base_Address2.Text = ""
        frmTreeView0.IRQ_Level.Text = ""
        frmTreeView0.HV_Label.Text = ""
        frmTreeView0.SV_Label.Text = ""
        frmTreeView0.DV_Label.Text = ""
        ' The card type still comes from the shared ChoiceCardType, so only the card number varies
        ' between calls.
        Select Case ChoiceCardType
            Case "PCI-8132"
                Pci_8132.B_8132_Get_IRQ_Channel(CardNo, intIrqNo_8132)
                Pci_8132.B_8132_Get_Base_Addr(CardNo, intBaseAddress, intBaseAddress2)
                frmTreeView0.Base_Address.Text = Hex(intBaseAddress)
                frmTreeView0.Base_Address2.Text = Hex(intBaseAddress2)
                frmTreeView0.IRQ_Level.Text = Str(intIrqNo_8132)
                Pci_8132.B_8132_version_info(CardNo, intHV, intSV_8132, intDV_8132)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV_8132)
                frmTreeView0.DV_Label.Text = Str(intDV_8132)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8134"
                Pci_8134.W_8134_Get_IRQ_Channel(CardNo, intIrqNo_8134)
                Pci_8134.W_8134_Get_Base_Addr(CardNo, intBaseAddress)
                frmTreeView0.Base_Address.Text = Hex(intBaseAddress)
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = Str(intIrqNo_8134)
                Pci_8134.version_info(CardNo, intHV, intSV_8134, intDV_8134)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV_8134)
                frmTreeView0.DV_Label.Text = Str(intDV_8134)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8102"
                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                HSL_Motion.B_8102_get_version(CardNo, intHV, intDV, intSV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.DV_Label.Text = Str(intDV)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8144"
                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                PCI_8144.B_8144_get_version(CardNo, intSV, intSV3, intHV, intDV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.SV_Label3.Text = Str(intSV3)
                frmTreeView0.DV_Label.Text = Str(intDV)
            Case "PCI-8158"
                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                PCI_8158.B_8158_get_version(CardNo, intHV, intDV, intSV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.DV_Label.Text = Str(intDV)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8154"
                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                PCI_8154.B_8154_get_version(intChoiceCardNo, intHV, intDV, intSV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.DV_Label.Text = Str(intDV)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8164"
                PCI_8164.B_8164_get_base_addr(CardNo, intIrqNo)
                frmTreeView0.Base_Address.Text = Hex(intIrqNo)
                frmTreeView0.Base_Address2.Text = ""
                PCI_8164.B_8164_get_irq_channel(intChoiceCardNo, intIrqNo)
                frmTreeView0.IRQ_Level.Text = Str(intIrqNo)
                PCI_8164.B_8164_version_info(CardNo, intHV, intSV, intDV)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV)
                frmTreeView0.DV_Label.Text = Str(intDV)
                frmTreeView0.SV_Label3.Text = ""
            Case "PCI-8174"
                frmTreeView0.Base_Address.Text = ""
                frmTreeView0.Base_Address2.Text = ""
                frmTreeView0.IRQ_Level.Text = ""
                PCI_8174.B_8174_get_version(CardNo, intHV, intDV_8132, intSV_8132)
                frmTreeView0.HV_Label.Text = Str(intHV)
                frmTreeView0.SV_Label.Text = Str(intSV_8132)
                frmTreeView0.DV_Label.Text = Str(intDV_8132)
                frmTreeView0.SV_Label3.Text = ""
        End Select
    End Sub
End Module
