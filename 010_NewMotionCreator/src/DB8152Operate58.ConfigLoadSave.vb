' Reads and writes per-card settings for a PCI-8158 motion card and keeps them in arrays indexed
' by card number. Load_Config58 fills the arrays from two Windows INI files under WinDir, and
' Save_Config58 writes the same arrays back under the same section and key names. The first file
' holds signal logic levels and master/slave modes, and the second holds motion, interrupt,
' compare and ECAM table settings. Both methods only touch cards whose CARDS_PCI_8158_Status entry
' is True. Both set the shared DesFile field as they go, so after either call it holds the
' 8158MC.ini path.
Option Strict Off
Option Explicit On

Partial Friend Class DB8152Operate58
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Per-card values indexed by card number; a bound of 16 gives indices 0 to 16. These arrays
	''' are private to the form, while the Public ones below can also be read by other code.
	''' </summary>
	Dim DB8152_ERC_On(16) As Integer
	Dim DB8152_Mode(16) As Integer
	Dim DB8152_ECAM_Mode(16) As Integer
	Dim DB8152_SRST_Point(16) As Integer
	
	''' <summary>
	''' Motion and interrupt settings loaded from and saved to 8158MC.ini. Their INI keys use the
	''' same names as the fields.
	''' </summary>
	Dim DB8152_Distance(16) As Integer
	Dim DB8152_Velocity(16) As Integer
	Dim DB8152_Int_timeout(16) As Integer
	Dim DB8152_int1_enable(16) As Integer
	Dim DB8152_int2_enable(16) As Integer
	Dim DB8152_int3_enable(16) As Integer
	Dim DB8152_int4_enable(16) As Integer
	Dim DB8152_err_enable(16) As Integer
	Dim DB8152_int1_factor(16) As Integer
	Dim DB8152_int2_factor(16) As Integer
	Dim DB8152_int3_factor(16) As Integer
	Dim DB8152_int4_factor(16) As Integer
	
	''' <summary>
	''' Signal logic levels stored in 8158.ini. If a key is missing, emg defaults to 1 and every
	''' other logic level defaults to 0.
	''' </summary>
	Public DB8152_emg_logic(16) As Integer
	Public DB8152_ell_logic(16) As Integer
	Public DB8152_org_logic(16) As Integer
	Public DB8152_alm_logic(16) As Integer
	Public DB8152_inp_logic(16) As Integer
	Public DB8152_ez_logic(16) As Integer
	Public DB8152_erc_logic(16) As Integer
	
	''' <summary>
	''' Master/slave mode values also stored in 8158.ini, with defaults of 4, 3 and 3 when their
	''' keys are missing.
	''' </summary>
	Public DB8152_Slave_outmode(16) As Integer
	Public DB8152_Master_Iptmode(16) As Integer
	Public DB8152_Slave_Iptmode(16) As Integer
	
	''' <summary>
	''' Eight compare slots per card, indexed (card, slot 0..7). Each slot is stored under its field
	''' name plus the slot digit, so (1, 3) of DB8152_rcmpa is key "DB8152_rcmpa3" in section
	''' "Card1".
	''' </summary>
	Public DB8152_cmp_enable(16, 7) As Integer
	Public DB8152_rcmpa(16, 7) As Integer
	Public DB8152_rcmpamode(16, 7) As Integer
	Public DB8152_rcmpb(16, 7) As Integer
	Public DB8152_rcmpbmode(16, 7) As Integer
	Public DB8152_cmp_logic(16, 7) As Integer
	
	''' <summary>
	''' ECAM table with 128 rows per card, indexed (card, row 0..127), and master and slave columns
	''' in parallel arrays. Every row is saved whatever its value.
	''' </summary>
	Public DB8152_Ecam_Table_Master(16, 127) As Integer
	Public DB8152_Ecam_Table_Slave(16, 127) As Integer
	''' <summary>
	''' Row count for the ECAM table. It defaults to 1, which matches the single non-zero default
	''' row 0.
	''' </summary>
	Public DB8152_Ecam_Table_Count(16) As Integer
	
	' ------------------------------------------------------------------------
	' Read 8158 configuration file.
	' ------------------------------------------------------------------------
	Public Sub Load_Config58()
		Dim TmpStr As String
		Dim ItemStr As String
		Dim DefaultItemStr As String
		Dim NetID As Integer
		Dim DatanIndex As Integer
		Dim IsSuccess As Long
		Dim Card_name As String
		' The current cursor is kept so it can be put back after the wait cursor is shown during
		' the file reads.
		Dim cPrevCursor As System.Windows.Forms.Cursor = Me.Cursor
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		' DesFile is the shared path that every API call below receives, so it must be set before
		' each file's pass.
		DesFile = WinDir & "\8158.ini"
		
		' Cards whose status entry is not True are skipped, and their array slots keep whatever
		' values they already held.
		For NetID = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(NetID) = True Then
				Card_name = "Card" & NetID
				' GetPrivateProfileString fills this preallocated buffer in place, so each read
				' starts from a fresh 255-character buffer filled with null characters.
				TmpStr = New String((Chr(0)), 255)
				
				ItemStr = "DB8152_emg_logic"
				DefaultItemStr = "1"
				' When the section or key is missing, or the file does not exist, the default text
				' is copied instead. A fresh setup therefore loads emg logic 1.
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				' CInt turns the text into an integer. A value that is not numeric throws, which
				' ends the load partway, and cards and keys already read keep their new values.
				DB8152_emg_logic(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_ell_logic"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_ell_logic(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_org_logic"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_org_logic(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_alm_logic"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_alm_logic(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_inp_logic"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_inp_logic(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_ez_logic"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_ez_logic(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_erc_logic"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_erc_logic(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_Slave_outmode"
				DefaultItemStr = "4"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Slave_outmode(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_Master_Iptmode"
				DefaultItemStr = "3"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Master_Iptmode(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_Slave_Iptmode"
				DefaultItemStr = "3"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Slave_Iptmode(NetID) = CInt(TmpStr)
				
			End If
		Next 
		
		
		' The second pass reads the same "CardN" sections from a separate file, 8158MC.ini.
		DesFile = WinDir & "\8158MC.ini"
		
		For NetID = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(NetID) = True Then
				Card_name = "Card" & NetID
				TmpStr = New String((Chr(0)), 255)
				
				ItemStr = "DB8152_ERC_On"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_ERC_On(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_Mode"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Mode(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_Slave_Motion_Mode"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Slave_Motion_Mode(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_ECAM_Mode"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_ECAM_Mode(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_SRST_Point"
				' Numeric defaults below apply key by key. For example, a missing DB8152_Distance
				' gives 10000 and a missing DB8152_Int_timeout gives 5000.
				DefaultItemStr = "100"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_SRST_Point(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_Distance"
				DefaultItemStr = "10000"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Distance(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_Velocity"
				DefaultItemStr = "1000"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Velocity(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_Int_timeout"
				DefaultItemStr = "5000"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Int_timeout(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_int1_enable"
				DefaultItemStr = "1"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_int1_enable(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_int2_enable"
				DefaultItemStr = "1"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_int2_enable(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_int3_enable"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_int3_enable(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_int4_enable"
				DefaultItemStr = "0"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_int4_enable(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_err_enable"
				DefaultItemStr = "1"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_err_enable(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_int1_factor"
				DefaultItemStr = "12"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_int1_factor(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_int2_factor"
				DefaultItemStr = "13"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_int2_factor(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_int3_factor"
				DefaultItemStr = "2"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_int3_factor(NetID) = CInt(TmpStr)
				
				TmpStr = New String((Chr(0)), 255)
				ItemStr = "DB8152_int4_factor"
				DefaultItemStr = "3"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_int4_factor(NetID) = CInt(TmpStr)
				
				' Reads the eight compare slots. Each key name has the slot index appended, and
				' every value defaults to 0.
				For DatanIndex = 0 To 7
					ItemStr = "DB8152_cmp_enable" & DatanIndex
					TmpStr = New String((Chr(0)), 255)
					DefaultItemStr = "0"
					IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
					DB8152_cmp_enable(NetID, DatanIndex) = CInt(TmpStr)
					
					ItemStr = "DB8152_rcmpa" & DatanIndex
					TmpStr = New String((Chr(0)), 255)
					DefaultItemStr = "0"
					IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
					DB8152_rcmpa(NetID, DatanIndex) = CInt(TmpStr)
					
					ItemStr = "DB8152_rcmpamode" & DatanIndex
					TmpStr = New String((Chr(0)), 255)
					DefaultItemStr = "0"
					IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
					DB8152_rcmpamode(NetID, DatanIndex) = CInt(TmpStr)
					
					ItemStr = "DB8152_rcmpb" & DatanIndex
					TmpStr = New String((Chr(0)), 255)
					DefaultItemStr = "0"
					IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
					DB8152_rcmpb(NetID, DatanIndex) = CInt(TmpStr)
					
					ItemStr = "DB8152_rcmpbmode" & DatanIndex
					TmpStr = New String((Chr(0)), 255)
					DefaultItemStr = "0"
					IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
					DB8152_rcmpbmode(NetID, DatanIndex) = CInt(TmpStr)
					
					ItemStr = "DB8152_cmp_logic" & DatanIndex
					TmpStr = New String((Chr(0)), 255)
					DefaultItemStr = "0"
					IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
					DB8152_cmp_logic(NetID, DatanIndex) = CInt(TmpStr)
					
				Next 
				
				' Row 0 is read on its own because its defaults differ: master 360 and slave
				' 20000, against 0 for rows 1 to 127. With no file present, the table is one row
				' (360, 20000) followed by zero rows.
				ItemStr = "DB8152_Ecam_Table_Master0"
				TmpStr = New String((Chr(0)), 255)
				DefaultItemStr = "360"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Ecam_Table_Master(NetID, 0) = CInt(TmpStr)
				
				ItemStr = "DB8152_Ecam_Table_Slave0"
				TmpStr = New String((Chr(0)), 255)
				DefaultItemStr = "20000"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Ecam_Table_Slave(NetID, 0) = CInt(TmpStr)
				
				' Reads rows 1 to 127. Keys such as "DB8152_Ecam_Table_Master5" must match what
				' Save_Config58 writes for the values to round-trip.
				For DatanIndex = 1 To 127
					ItemStr = "DB8152_Ecam_Table_Master" & DatanIndex
					TmpStr = New String((Chr(0)), 255)
					DefaultItemStr = "0"
					IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
					DB8152_Ecam_Table_Master(NetID, DatanIndex) = CInt(TmpStr)
					
					ItemStr = "DB8152_Ecam_Table_Slave" & DatanIndex
					TmpStr = New String((Chr(0)), 255)
					DefaultItemStr = "0"
					IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
					DB8152_Ecam_Table_Slave(NetID, DatanIndex) = CInt(TmpStr)
				Next 
				
				
				' The count is read separately from the rows. Nothing here checks it against the
				' 128-row size of the table.
				ItemStr = "DB8152_Ecam_Table_Count"
				TmpStr = New String((Chr(0)), 255)
				DefaultItemStr = "1"
				IsSuccess = GetPrivateProfileString(Card_name, ItemStr, DefaultItemStr, TmpStr, 255 + 1, DesFile)
				DB8152_Ecam_Table_Count(NetID) = CInt(TmpStr)
			End If
		Next 
		
		' The saved cursor is put back only when the method reaches this line.
		Me.Cursor = cPrevCursor
	End Sub
	
	' ------------------------------------------------------------------------
	' Save 8158 configuration file.
	' ------------------------------------------------------------------------
	Public Sub Save_Config58()
		Dim card_name As String
		Dim nID As Integer
		Dim index As Integer
		Dim TmpStr As String
		Dim ItemStr As String
		Dim IsSuccess As Long
		' As in Load_Config58, the cursor is kept and the wait cursor is shown while the INI files
		' are written.
		Dim cPrevCursor As System.Windows.Forms.Cursor = Me.Cursor
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		' DesFile is set to the first file. WritePrivateProfileString creates the file, section or
		' key if it is missing and replaces any existing value.
		DesFile = WinDir & "\8158.ini" ' Specify the appropriate INI filename.
		
		For nID = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(nID) = True Then
				card_name = "Card" & nID
				
				' Values are written as decimal text with CStr, which is the form CInt reads back
				' in Load_Config58.
				TmpStr = CStr(DB8152_emg_logic(nID))
				ItemStr = "DB8152_emg_logic"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				TmpStr = CStr(DB8152_ell_logic(nID))
				ItemStr = "DB8152_ell_logic"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				TmpStr = CStr(DB8152_org_logic(nID))
				ItemStr = "DB8152_org_logic"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				TmpStr = CStr(DB8152_alm_logic(nID))
				ItemStr = "DB8152_alm_logic"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				TmpStr = CStr(DB8152_inp_logic(nID))
				ItemStr = "DB8152_inp_logic"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				TmpStr = CStr(DB8152_ez_logic(nID))
				ItemStr = "DB8152_ez_logic"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				TmpStr = CStr(DB8152_erc_logic(nID))
				ItemStr = "DB8152_erc_logic"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				TmpStr = CStr(DB8152_Slave_outmode(nID))
				ItemStr = "DB8152_Slave_outmode"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				TmpStr = CStr(DB8152_Master_Iptmode(nID))
				ItemStr = "DB8152_Master_Iptmode"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				TmpStr = CStr(DB8152_Slave_Iptmode(nID))
				ItemStr = "DB8152_Slave_Iptmode"
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
			End If
		Next 
		
		' The second pass writes the motion, interrupt, compare and ECAM values to 8158MC.ini. The
		' keys and order match the load pass.
		DesFile = WinDir & "\8158MC.ini" ' Specify the appropriate INI filename.
		
		For nID = 0 To MAX_CARDS_PCI_8158 - 1
			If CARDS_PCI_8158_Status(nID) = True Then
				card_name = "Card" & nID
				
				ItemStr = "DB8152_ERC_On"
				TmpStr = CStr(DB8152_ERC_On(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_Mode"
				TmpStr = CStr(DB8152_Mode(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				' DB8152_Slave_Motion_Mode is saved with the 8158MC.ini settings, as it is loaded
				' in Load_Config58.
				ItemStr = "DB8152_Slave_Motion_Mode"
				TmpStr = CStr(DB8152_Slave_Motion_Mode(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_ECAM_Mode"
				TmpStr = CStr(DB8152_ECAM_Mode(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_SRST_Point"
				TmpStr = CStr(DB8152_SRST_Point(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_Distance"
				TmpStr = CStr(DB8152_Distance(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_Velocity"
				TmpStr = CStr(DB8152_Velocity(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_Int_timeout"
				TmpStr = CStr(DB8152_Int_timeout(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_int1_enable"
				TmpStr = CStr(DB8152_int1_enable(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_int2_enable"
				TmpStr = CStr(DB8152_int2_enable(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_int3_enable"
				TmpStr = CStr(DB8152_int3_enable(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_int4_enable"
				TmpStr = CStr(DB8152_int4_enable(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_err_enable"
				TmpStr = CStr(DB8152_err_enable(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_int1_factor"
				TmpStr = CStr(DB8152_int1_factor(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_int2_factor"
				TmpStr = CStr(DB8152_int2_factor(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_int3_factor"
				TmpStr = CStr(DB8152_int3_factor(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				ItemStr = "DB8152_int4_factor"
				TmpStr = CStr(DB8152_int4_factor(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				
				' Writes all eight compare slots per card under the indexed key names that the
				' loader expects.
				For index = 0 To 7
					ItemStr = "DB8152_cmp_enable" & index
					TmpStr = CStr(DB8152_cmp_enable(nID, index))
					IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
					
					ItemStr = "DB8152_rcmpa" & index
					TmpStr = CStr(DB8152_rcmpa(nID, index))
					IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
					
					ItemStr = "DB8152_rcmpamode" & index
					TmpStr = CStr(DB8152_rcmpamode(nID, index))
					IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
					
					ItemStr = "DB8152_rcmpb" & index
					TmpStr = CStr(DB8152_rcmpb(nID, index))
					IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
					
					ItemStr = "DB8152_rcmpbmode" & index
					TmpStr = CStr(DB8152_rcmpbmode(nID, index))
					IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
					
					ItemStr = "DB8152_cmp_logic" & index
					TmpStr = CStr(DB8152_cmp_logic(nID, index))
					IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				Next index
				
				' Unlike the loader, one loop covers rows 0 to 127, because writing has no per-row
				' defaults. A card with count 1 still writes all 128 master and slave keys, 256
				' entries in all.
				For index = 0 To 127
					ItemStr = "DB8152_Ecam_Table_Master" & index
					TmpStr = CStr(DB8152_Ecam_Table_Master(nID, index))
					IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
					
					ItemStr = "DB8152_Ecam_Table_Slave" & index
					TmpStr = CStr(DB8152_Ecam_Table_Slave(nID, index))
					IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
				Next index
				
				' The count is written after the rows. Loading reads it independently, so their
				' order in the file does not matter.
				ItemStr = "DB8152_Ecam_Table_Count"
				TmpStr = CStr(DB8152_Ecam_Table_Count(nID))
				IsSuccess = WritePrivateProfileString(card_name, ItemStr, TmpStr, DesFile)
			End If
		Next 
		
		' Restores the cursor that was active before the save began.
		Me.Cursor = cPrevCursor
	End Sub
	
End Class
