' The main window holds the program's other forms and manages the motion card drivers. On load it
' finds the system directory. For each card family whose Detect_ flag is set, it checks that the
' family's DLL is in that directory. If so, it initializes the driver and stores the count that
' CARDS_Status or CARDS_Status_Old returns; if not, it sets that family's total and max to zero.
' It then makes every child form an MDI child of itself, but shows only the tree view. Global bol
' flags mark which child windows are open, and ResetForm and the Closing handler act only on
' flagged windows. close_card releases a driver only for families whose total is nonzero, so those
' totals must match what was initialized.
Option Strict Off
Option Explicit On

Public Class MotionCreatorPro
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'*** Commonly used form properties
	Private m_IsInitializing As Boolean = False
	''' <summary>
	''' Reads and writes m_IsInitializing directly, with no other side effects.
	''' </summary>
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
    ''' <summary>
    ''' Drivers are initialized before any child form is attached, so the module-level totals are
    ''' set before the user can open a configuration or operation window.
    ''' </summary>
    Private Sub MotionCreatorPro_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim foundDll As String
        Dim Dpci8144 As String
        Dim Dpci8158 As String
        Dim Dpci8154 As String
        Dim cardCount As Short

        foundDll = ""
        ' GetSystemDirectory writes a NUL-terminated path into the 64-character buffer. InStr
        ' finds the first Chr(0), and one less than its position is the path length. For example,
        ' a 19-character path puts Chr(0) at position 20, so Size_Renamed is 19 and Left keeps
        ' just the path.
        WinDir = Space(64)
        GetSystemDirectory(WinDir, 64)
        Size_Renamed = InStr(WinDir, Chr(0)) - 1
        WinDir = Microsoft.VisualBasic.Left(WinDir, Size_Renamed) '刪掉不相關資料 

        ' Every family follows the same pattern. Dir returns "" when the DLL is missing, and the
        ' Else branch then zeroes both the total and the max. A zero total also makes close_card
        ' skip that driver at shutdown.
        If Detect_CARDS_PCI_8132 Then
            DesFile = WinDir & "\8132.DLL"
            foundDll = Dir(DesFile, FileAttribute.Normal)
            If foundDll <> "" Then
                ' The total is passed to the init call and then to CARDS_Status_Old together with
                ' the family's max and status array. The returned value replaces the total.
                B_8132_InitialA(Total_CARDS_PCI_8132)
                Total_CARDS_PCI_8132 = CARDS_Status_Old(Total_CARDS_PCI_8132, MAX_CARDS_PCI_8132, CARDS_PCI_8132_Status)
            Else
                Total_CARDS_PCI_8132 = 0
                MAX_CARDS_PCI_8132 = 0
            End If
        End If

        If Detect_CARDS_PCI_8134 Then
            ' WinDir was already trimmed to Size_Renamed characters, so Left here gives the same
            ' string as WinDir itself.
            DesFile = Microsoft.VisualBasic.Left(WinDir, Size_Renamed) & "\8134.DLL"
            foundDll = Dir(DesFile, FileAttribute.Normal)
            If foundDll <> "" Then
                ' The total goes through the Short local cardCount and is copied back after the
                ' call. Whatever the init call leaves in cardCount becomes the total passed to
                ' CARDS_Status_Old.
                cardCount = Total_CARDS_PCI_8134
                W_8134_InitialA(cardCount)
                Total_CARDS_PCI_8134 = cardCount
                Total_CARDS_PCI_8134 = CARDS_Status_Old(Total_CARDS_PCI_8134, MAX_CARDS_PCI_8134, CARDS_PCI_8134_Status)
            Else
                Total_CARDS_PCI_8134 = 0
                MAX_CARDS_PCI_8134 = 0
            End If
        End If

        If Detect_CARDS_PCI_8102 Then
            DesFile = Microsoft.VisualBasic.Left(WinDir, Size_Renamed) & "\8102.DLL"
            foundDll = Dir(DesFile, FileAttribute.Normal)
            If foundDll <> "" Then
                ' This family is counted with CARDS_Status, not CARDS_Status_Old. In this handler,
                ' 8102, 8144, 8158, 8154 and 8174 use CARDS_Status, while 8132, 8134 and 8164 use
                ' the _Old variant.
                B_8102_initial(Total_CARDS_PCI_8102, 0)
                Total_CARDS_PCI_8102 = CARDS_Status(Total_CARDS_PCI_8102, MAX_CARDS_PCI_8102, CARDS_PCI_8102_Status)
            Else
                Total_CARDS_PCI_8102 = 0
                MAX_CARDS_PCI_8102 = 0
            End If
        End If

        If Detect_CARDS_PCI_8144 Then
            DesFile = Microsoft.VisualBasic.Left(WinDir, Size_Renamed) & "\8144.DLL"
            foundDll = Dir(DesFile, FileAttribute.Normal)
            If foundDll <> "" Then
                ' The first init always uses mode 0. If it reports a nonzero total, the driver is
                ' closed and reopened in the mode the user picks. This way the second init call
                ' starts from a closed driver instead of stacking on the first.
                B_8144_initial(Total_CARDS_PCI_8144, 0)
                If Total_CARDS_PCI_8144 <> 0 Then
                    B_8144_close()
                    Dpci8144 = InputBox("Please select card number setting method" + Chr(10) _
                    & "0:By System" & " 1:By Switch", "PCI-8144 Card Number Setting", "1")

                    ' Only the exact string "1", the default answer, selects switch mode. Anything
                    ' else selects system mode, including "0", other text, and the empty string
                    ' InputBox returns on Cancel.
                    If Dpci8144 = "1" Then
                        MsgBox("Card number setting by SWITCH")
                        B_8144_initial(Total_CARDS_PCI_8144, 1)
                    Else
                        MsgBox("Card number setting by SYSTEM")
                        B_8144_initial(Total_CARDS_PCI_8144, 0)
                    End If
                End If
                ' CARDS_Status runs after the second init when one happened, so the count it
                ' returns comes from the mode the user chose.
                Total_CARDS_PCI_8144 = CARDS_Status(Total_CARDS_PCI_8144, MAX_CARDS_PCI_8144, CARDS_PCI_8144_Status)
            Else
                Total_CARDS_PCI_8144 = 0
                MAX_CARDS_PCI_8144 = 0
            End If
        End If

        If Detect_CARDS_PCI_8158 Then
            DesFile = Microsoft.VisualBasic.Left(WinDir, Size_Renamed) & "\8158.DLL"
            foundDll = Dir(DesFile, FileAttribute.Normal)
            If foundDll <> "" Then
                ' Same two-step sequence as the 8144 block: probe in mode 0, then close, ask the
                ' user, and reinitialize in the chosen mode, but only when cards were found.
                B_8158_initial(Total_CARDS_PCI_8158, 0)
                If Total_CARDS_PCI_8158 <> 0 Then
                    B_8158_close()
                    Dpci8158 = InputBox("Please select card number setting method" + Chr(10) _
                    & "0:By System" & " 1:By Switch", "PCI-8158 Card Number Setting", "1")

                    If Dpci8158 = "1" Then
                        MsgBox("Card number setting by SWITCH")
                        B_8158_initial(Total_CARDS_PCI_8158, 1)
                    Else
                        MsgBox("Card number setting by SYSTEM")
                        B_8158_initial(Total_CARDS_PCI_8158, 0)
                    End If
                End If
                Total_CARDS_PCI_8158 = CARDS_Status(Total_CARDS_PCI_8158, MAX_CARDS_PCI_8158, CARDS_PCI_8158_Status)
            Else
                Total_CARDS_PCI_8158 = 0
                MAX_CARDS_PCI_8158 = 0
            End If
        End If

        If Detect_CARDS_PCI_8154 Then
            DesFile = Microsoft.VisualBasic.Left(WinDir, Size_Renamed) & "\8154.DLL"
            foundDll = Dir(DesFile, FileAttribute.Normal)
            If foundDll <> "" Then
                ' Same probe, close, ask and reinitialize sequence as the 8144 and 8158 blocks. If
                ' the first init reports zero cards, the user is never asked.
                B_8154_initial(Total_CARDS_PCI_8154, 0)
                If Total_CARDS_PCI_8154 <> 0 Then
                    B_8154_close()
                    Dpci8154 = InputBox("Please select card number setting method" + Chr(10) _
                    & "0:By System" & " 1:By Switch", "PCI-8154 Card Number Setting", "1")

                    If Dpci8154 = "1" Then
                        MsgBox("Card number setting by SWITCH")
                        B_8154_initial(Total_CARDS_PCI_8154, 1)
                    Else
                        MsgBox("Card number setting by SYSTEM")
                        B_8154_initial(Total_CARDS_PCI_8154, 0)
                    End If
                End If
                Total_CARDS_PCI_8154 = CARDS_Status(Total_CARDS_PCI_8154, MAX_CARDS_PCI_8154, CARDS_PCI_8154_Status)
            Else
                Total_CARDS_PCI_8154 = 0
                MAX_CARDS_PCI_8154 = 0
            End If
        End If
        If Detect_CARDS_PCI_8164 Then
            DesFile = Microsoft.VisualBasic.Left(WinDir, Size_Renamed) & "\8164.DLL"
            foundDll = Dir(DesFile, FileAttribute.Normal)
            If foundDll <> "" Then
                ' Like the 8134 block, the total goes through cardCount and is copied back before
                ' CARDS_Status_Old recomputes it.
                cardCount = Total_CARDS_PCI_8164
                B_8164_initial(cardCount)
                Total_CARDS_PCI_8164 = cardCount
                Total_CARDS_PCI_8164 = CARDS_Status_Old(Total_CARDS_PCI_8164, MAX_CARDS_PCI_8164, CARDS_PCI_8164_Status)
            Else
                Total_CARDS_PCI_8164 = 0
                MAX_CARDS_PCI_8164 = 0
            End If
        End If

        If Detect_CARDS_PCI_8174 Then
            DesFile = Microsoft.VisualBasic.Left(WinDir, Size_Renamed) & "\8174.DLL"
            foundDll = Dir(DesFile, FileAttribute.Normal)
            If foundDll <> "" Then
                ' This init call takes a third argument, unlike the other families. The literal is
                ' passed through unchanged.
                B_8174_initial(Total_CARDS_PCI_8174, 0, &H1999)
                Total_CARDS_PCI_8174 = CARDS_Status(Total_CARDS_PCI_8174, MAX_CARDS_PCI_8174, CARDS_PCI_8174_Status)
            Else
                Total_CARDS_PCI_8174 = 0
                MAX_CARDS_PCI_8174 = 0
            End If

        End If

       
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)

        ' The tree view is the only child shown on load. Every form below just gets this window as
        ' its MDI parent, so when it is shown later it opens inside this window instead of as a
        ' separate top-level window.
        frmTreeView0.MdiParent = Me
        frmTreeView0.Show()

        Config32a.MdiParent = Me

        Config34a.MdiParent = Me

        Config02a.MdiParent = Me

        Config44a.MdiParent = Me

        Config58a.MdiParent = Me

        Config54a.MdiParent = Me

        Config64a.MdiParent = Me

        Config74a.MdiParent = Me

        Operate32a.MdiParent = Me
        
        Operate34a.MdiParent = Me

        Operate02a.MdiParent = Me

        Operate44a.MdiParent = Me

        Operate58a.MdiParent = Me

        Operate54a.MdiParent = Me

        Operate64a.MdiParent = Me

        Operate74a.MdiParent = Me


        ' Two-axis, four-axis, 2D and DB8152 windows exist only for some card families, so these
        ' lists are shorter than the Config, Operate and frmPic lists.
        twoaxisoperate02a.MdiParent = Me
        twoaxisoperate32a.MdiParent = Me
        twoaxisoperate34a.MdiParent = Me
        twoaxisoperate58a.MdiParent = Me
        twoaxisoperate54a.MdiParent = Me
        twoaxisoperate64a.MdiParent = Me
        fouraxisoperate34a.MdiParent = Me
        fouraxisoperate44a.MdiParent = Me
        fouraxisoperate58a.MdiParent = Me
        fouraxisoperate54a.MdiParent = Me
        fouraxisoperate64a.MdiParent = Me
        TwoDMotion02a.MdiParent = Me
        TwoDMotion58a.MdiParent = Me
        TwoDMotion54a.MdiParent = Me

        frmPic32a.MdiParent = Me

        frmPic34a.MdiParent = Me

        frmPic02a.MdiParent = Me

        frmPic44a.MdiParent = Me

        frmPic58a.MdiParent = Me

        frmPic54a.MdiParent = Me

        frmPic64a.MdiParent = Me

        frmPic74a.MdiParent = Me

        DB8152Operate58a.MdiParent = Me
        DB8152Operate54a.MdiParent = Me

        frmhelpa.MdiParent = Me

    End Sub
	''' <summary>
	''' Close raises the Closing handler below, so the menu exit releases child windows and drivers
	''' just as the toolbar exit does.
	''' </summary>
	Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
		Me.Close()
	End Sub
    ''' <summary>
    ''' The tree view is always closed because it is always shown on load. Every other window is
    ''' closed only when its bol flag is set. close_card runs last, after all windows that might use
    ''' the drivers are gone. The handler never sets e.Cancel, so closing always proceeds.
    ''' </summary>
    Private Sub MotionCreatorPro_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        frmTreeView0.Close()
        If bolfrmhelpa Then
            frmhelpa.Close()
        End If

        If bolConfig32a Then
            Config32a.Close()
        End If
        If bolConfig34a Then
            Config34a.Close()
        End If
        If bolConfig02a Then
            Config02a.Close()
        End If
        If bolConfig44a Then
            Config44a.Close()
        End If
        If bolConfig58a Then
            Config58a.Close()
        End If

        If bolConfig54a Then
            Config54a.Close()
        End If
        If bolConfig64a Then
            Config64a.Close()
        End If
        If bolConfig74a Then
            Config74a.Close()
        End If
       

        If bolOperate32a Then
            Operate32a.Close()
        End If
        If bolOperate34a Then
            Operate34a.Close()
        End If
        If bolOperate02a Then
            Operate02a.Close()
        End If
        If bolOperate44a Then
            Operate44a.Close()
        End If
       
        If bolOperate58a Then
            Operate58a.Close()
        End If
        If bolOperate54a Then
            Operate54a.Close()
        End If
        If bolOperate64a Then
            Operate64a.Close()
        End If
        If bolOperate74a Then
            Operate74a.Close()
        End If
       
        If boltwoaxisoperate02a Then
            twoaxisoperate02a.Close()
        End If
        If boltwoaxisoperate32a Then
            twoaxisoperate32a.Close()
        End If
        If boltwoaxisoperate34a Then
            twoaxisoperate34a.Close()
        End If
        If boltwoaxisoperate58a Then
            twoaxisoperate58a.Close()
        End If
        If boltwoaxisoperate54a Then
            twoaxisoperate54a.Close()
        End If
        If boltwoaxisoperate64a Then
            twoaxisoperate64a.Close()
        End If
        If bolfouraxisoperate34a Then
            fouraxisoperate34a.Close()
        End If
        If bolfouraxisoperate44a Then
            fouraxisoperate44a.Close()
        End If
        If bolfouraxisoperate58a Then
            fouraxisoperate58a.Close()
        End If
        If bolfouraxisoperate54a Then
            fouraxisoperate54a.Close()
        End If
        If bolfouraxisoperate64a Then
            fouraxisoperate64a.Close()
        End If
        If bolTwoDMotion02a Then
            TwoDMotion02a.Close()
        End If
        If bolTwoDMotion58a Then
            TwoDMotion58a.Close()
        End If
        If bolTwoDMotion54a Then
            TwoDMotion54a.Close()
        End If

        If bolfrmPic32a Then
            frmPic32a.Close()
        End If
        If bolfrmPic34a Then
            frmPic34a.Close()
        End If
        If bolfrmPic02a Then
            frmPic02a.Close()
        End If
        If bolfrmPic44a Then
            frmPic44a.Close()
        End If
        If bolfrmPic58a Then
            frmPic58a.Close()
        End If
        If bolfrmPic54a Then
            frmPic54a.Close()
        End If
        If bolfrmPic64a Then
            frmPic64a.Close()
        End If
        If bolfrmPic74a Then
            frmPic74a.Close()
        End If

        If bolDB8152Operate58a Then
            DB8152Operate58a.Close()
        End If
        If bolDB8152Operate54a Then
            DB8152Operate54a.Close()
        End If
    
        close_card()
    End Sub
    ''' <summary>
    ''' Puts every open child window back in a fixed tiled layout, with a wait cursor shown
    ''' meanwhile. The tree view fills x 0 to 260 and every other window starts at x 260 with width
    ''' 760. Their right edge is therefore at 1020, which matches the help window's width. The help
    ''' window sits at y 510 with height 140, so its bottom edge is at 650, the same as the
    ''' full-height windows above it.
    ''' </summary>
    Private Sub ResetForm()
	Dim oldCursor As System.Windows.Forms.Cursor = Me.Cursor

	Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

	' Each window goes through the same steps: hide, set location, set size, show. Only windows
	' whose bol flag is true are touched, so closed windows are not reopened by a reset.
	frmTreeView0.Hide()
    frmTreeView0.Location = New System.Drawing.Point(0, 0)
	frmTreeView0.Size = New System.Drawing.Size(260, 650)
    frmTreeView0.Show()
     ' The help window is shown early, and later windows placed at y 0 with height 650 overlap its
     ' strip at 510 to 650. BringToFront at the end puts it back on top.
     If bolfrmhelpa Then
        frmhelpa.Hide()
        frmhelpa.Location = New System.Drawing.Point(0, 510)
        frmhelpa.Size = New System.Drawing.Size(1020, 140)
        frmhelpa.Show()
    End If
    If bolConfig32a Then
        Config32a.Hide()
        Config32a.Location = New System.Drawing.Point(260, 0)
        Config32a.Size = New System.Drawing.Size(760, 650)
        Config32a.Show()
    End If

    If bolConfig34a Then
        Config34a.Hide()
        Config34a.Location = New System.Drawing.Point(260, 0)
        Config34a.Size = New System.Drawing.Size(760, 650)
        Config34a.Show()
    End If

    If bolConfig02a Then
        Config02a.Hide()
        Config02a.Location = New System.Drawing.Point(260, 0)
        Config02a.Size = New System.Drawing.Size(760, 650)
        Config02a.Show()
    End If
    
    If bolConfig44a Then
        Config44a.Hide()
        Config44a.Location = New System.Drawing.Point(260, 0)
        Config44a.Size = New System.Drawing.Size(760, 650)
        Config44a.Show()
    End If

    If bolConfig58a Then
        Config58a.Hide()
        Config58a.Location = New System.Drawing.Point(260, 0)
        Config58a.Size = New System.Drawing.Size(760, 650)
        Config58a.Show()
    End If

    If bolConfig54a Then
        Config54a.Hide()
        Config54a.Location = New System.Drawing.Point(260, 0)
        Config54a.Size = New System.Drawing.Size(760, 650)
        Config54a.Show()
    End If

    If bolConfig64a Then
        Config64a.Hide()
        Config64a.Location = New System.Drawing.Point(260, 0)
        Config64a.Size = New System.Drawing.Size(760, 650)
        Config64a.Show()
    End If

    If bolConfig74a Then
        Config74a.Hide()
        Config74a.Location = New System.Drawing.Point(260, 0)
        Config74a.Size = New System.Drawing.Size(760, 650)
        Config74a.Show()
    End If


    If bolOperate32a Then
        Operate32a.Hide()
        Operate32a.Location = New System.Drawing.Point(260, 0)
        ' This window alone gets width 890, so its right edge reaches 1150 instead of 1020 like
        ' the others.
        Operate32a.Size = New System.Drawing.Size(890, 650)
        Operate32a.Show()
    End If

    If bolOperate34a Then
        Operate34a.Hide()
        Operate34a.Location = New System.Drawing.Point(260, 0)
        Operate34a.Size = New System.Drawing.Size(760, 650)
        Operate34a.Show()
    End If

    If bolOperate02a Then
        Operate02a.Hide()
        Operate02a.Location = New System.Drawing.Point(260, 0)
        Operate02a.Size = New System.Drawing.Size(760, 650)
        Operate02a.Show()
    End If

    If bolOperate44a Then
        Operate44a.Hide()
        Operate44a.Location = New System.Drawing.Point(260, 0)
        Operate44a.Size = New System.Drawing.Size(760, 650)
        Operate44a.Show()
    End If

    If bolOperate58a Then
        Operate58a.Hide()
        Operate58a.Location = New System.Drawing.Point(260, 0)
        Operate58a.Size = New System.Drawing.Size(760, 650)
        Operate58a.Show()
    End If

    If bolOperate54a Then
        Operate54a.Hide()
        Operate54a.Location = New System.Drawing.Point(260, 0)
        Operate54a.Size = New System.Drawing.Size(760, 650)
        Operate54a.Show()
    End If


    If bolOperate64a Then
        Operate64a.Hide()
        Operate64a.Location = New System.Drawing.Point(260, 0)
        Operate64a.Size = New System.Drawing.Size(760, 650)
        Operate64a.Show()
    End If

    If bolOperate74a Then
        Operate74a.Hide()
        Operate74a.Location = New System.Drawing.Point(260, 0)
        Operate74a.Size = New System.Drawing.Size(760, 650)
        Operate74a.Show()
    End If


    If boltwoaxisoperate02a Then
        twoaxisoperate02a.Hide()
        twoaxisoperate02a.Location = New System.Drawing.Point(260, 0)
        twoaxisoperate02a.Size = New System.Drawing.Size(760, 650)
        twoaxisoperate02a.Show()
    End If
    If boltwoaxisoperate32a Then
        twoaxisoperate32a.Hide()
        twoaxisoperate32a.Location = New System.Drawing.Point(260, 0)
        twoaxisoperate32a.Size = New System.Drawing.Size(760, 650)
        twoaxisoperate32a.Show()
    End If
    If boltwoaxisoperate34a Then
        twoaxisoperate34a.Hide()
        twoaxisoperate34a.Location = New System.Drawing.Point(260, 0)
        twoaxisoperate34a.Size = New System.Drawing.Size(760, 650)
        twoaxisoperate34a.Show()
    End If
    If boltwoaxisoperate58a Then
        twoaxisoperate58a.Hide()
        twoaxisoperate58a.Location = New System.Drawing.Point(260, 0)
        twoaxisoperate58a.Size = New System.Drawing.Size(760, 650)
        twoaxisoperate58a.Show()
    End If
    If boltwoaxisoperate54a Then
        twoaxisoperate54a.Hide()
        twoaxisoperate54a.Location = New System.Drawing.Point(260, 0)
        twoaxisoperate54a.Size = New System.Drawing.Size(760, 650)
        twoaxisoperate54a.Show()
    End If
    If boltwoaxisoperate64a Then
        twoaxisoperate64a.Hide()
        twoaxisoperate64a.Location = New System.Drawing.Point(260, 0)
        twoaxisoperate64a.Size = New System.Drawing.Size(760, 650)
        twoaxisoperate64a.Show()
    End If
    If bolfouraxisoperate34a Then
        fouraxisoperate34a.Hide()
        fouraxisoperate34a.Location = New System.Drawing.Point(260, 0)
        fouraxisoperate34a.Size = New System.Drawing.Size(760, 650)
        fouraxisoperate34a.Show()
    End If
    If bolfouraxisoperate44a Then
        fouraxisoperate44a.Hide()
        fouraxisoperate44a.Location = New System.Drawing.Point(260, 0)
        fouraxisoperate44a.Size = New System.Drawing.Size(760, 650)
        fouraxisoperate44a.Show()
    End If
    If bolfouraxisoperate58a Then
        fouraxisoperate58a.Hide()
        fouraxisoperate58a.Location = New System.Drawing.Point(260, 0)
        fouraxisoperate58a.Size = New System.Drawing.Size(760, 650)
        fouraxisoperate58a.Show()
    End If
    If bolfouraxisoperate54a Then
        fouraxisoperate54a.Hide()
        fouraxisoperate54a.Location = New System.Drawing.Point(260, 0)
        fouraxisoperate54a.Size = New System.Drawing.Size(760, 650)
        fouraxisoperate54a.Show()
    End If
    If bolfouraxisoperate64a Then
        fouraxisoperate64a.Hide()
        fouraxisoperate64a.Location = New System.Drawing.Point(260, 0)
        fouraxisoperate64a.Size = New System.Drawing.Size(760, 650)
        fouraxisoperate64a.Show()
    End If

    If bolTwoDMotion02a Then
        TwoDMotion02a.Hide()
        TwoDMotion02a.Location = New System.Drawing.Point(260, 0)
        TwoDMotion02a.Size = New System.Drawing.Size(760, 650)
        TwoDMotion02a.Show()
    End If

    If bolTwoDMotion58a Then
        TwoDMotion58a.Hide()
        TwoDMotion58a.Location = New System.Drawing.Point(260, 0)
        TwoDMotion58a.Size = New System.Drawing.Size(760, 650)
        TwoDMotion58a.Show()
    End If

    If bolTwoDMotion54a Then
        TwoDMotion54a.Hide()
        TwoDMotion54a.Location = New System.Drawing.Point(260, 0)
        TwoDMotion54a.Size = New System.Drawing.Size(760, 650)
        TwoDMotion54a.Show()
    End If
    If bolfrmPic32a Then
        frmPic32a.Hide()
        frmPic32a.Location = New System.Drawing.Point(260, 0)
        frmPic32a.Size = New System.Drawing.Size(760, 650)
        frmPic32a.Show()
    End If
    If bolfrmPic34a Then
        frmPic34a.Hide()
        frmPic34a.Location = New System.Drawing.Point(260, 0)
        frmPic34a.Size = New System.Drawing.Size(760, 650)
        frmPic34a.Show()
    End If
    If bolfrmPic02a Then
        frmPic02a.Hide()
        frmPic02a.Location = New System.Drawing.Point(260, 0)
        frmPic02a.Size = New System.Drawing.Size(760, 650)
        frmPic02a.Show()
    End If
    If bolfrmPic44a Then
        frmPic44a.Hide()
        frmPic44a.Location = New System.Drawing.Point(260, 0)
        frmPic44a.Size = New System.Drawing.Size(760, 650)
        frmPic44a.Show()
    End If
    If bolfrmPic58a Then
        frmPic58a.Hide()
        frmPic58a.Location = New System.Drawing.Point(260, 0)
        frmPic58a.Size = New System.Drawing.Size(760, 650)
        frmPic58a.Show()
    End If
    If bolfrmPic54a Then
        frmPic54a.Hide()
        frmPic54a.Location = New System.Drawing.Point(260, 0)
        frmPic54a.Size = New System.Drawing.Size(760, 650)
        frmPic54a.Show()
    End If

    If bolfrmPic64a Then
        frmPic64a.Hide()
        frmPic64a.Location = New System.Drawing.Point(260, 0)
        frmPic64a.Size = New System.Drawing.Size(760, 650)
        frmPic64a.Show()
    End If
    If bolfrmPic74a Then
        frmPic74a.Hide()
        frmPic74a.Location = New System.Drawing.Point(260, 0)
        frmPic74a.Size = New System.Drawing.Size(760, 650)
        frmPic74a.Show()
    End If
    If bolDB8152Operate58a Then
        DB8152Operate58a.Hide()
        DB8152Operate58a.Location = New System.Drawing.Point(260, 0)
        DB8152Operate58a.Size = New System.Drawing.Size(760, 650)
        DB8152Operate58a.Show()
    End If
    If bolDB8152Operate54a Then
        DB8152Operate54a.Hide()
        DB8152Operate54a.Location = New System.Drawing.Point(260, 0)
        DB8152Operate54a.Size = New System.Drawing.Size(760, 650)
        DB8152Operate54a.Show()
    End If
    ' This runs after all other windows are shown, so the help strip stays visible above the
    ' overlapping ones.
    If bolfrmhelpa Then
        frmhelpa.BringToFront()
    End If

    ' The cursor saved on entry is restored, not a fixed default, so the method leaves the cursor
    ' as it found it.
    Me.Cursor = oldCursor
End Sub
''' <summary>
''' Builds a 16-character bit string from entries 0 to 15 of CARDS_Status, so the array needs at
''' least 16 elements. Each character is prepended, so entry 0 ends up rightmost. For example, if
''' only entries 0 and 2 are true, the text is "0000000000000101". CARD_Status starts as Nothing,
''' which concatenates as an empty string. The function declares no return type and returns no
''' value.
''' </summary>
Private Function SHOW_CARDS_Status(ByVal msg As String, ByVal CARDS_Status() As Boolean)
Dim js As Integer = 0
Dim CARD_Status As String
For js = 0 To 15
    If CARDS_Status(js) Then
        CARD_Status = "1" & CARD_Status

    Else
        CARD_Status = "0" & CARD_Status
    End If
Next

MsgBox(msg & ":" & CARD_Status)
End Function

	Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
		' Buttons are matched by their Tag string. A tag that matches no case does nothing.
		Select Case e.Button.Tag
			Case "OpenHelp"
                ' Setting bolfrmhelpa when the button is pushed in lets ResetForm and the Closing
                ' handler treat the help window as open.
                If e.Button.Pushed = True Then
                    frmhelpa.Show()
                    bolfrmhelpa = True
				Else
                    ' Hiding clears bolfrmhelpa, so ResetForm does not show the help window again.
                    frmhelpa.Hide()
                    bolfrmhelpa = False

                End If
            Case "btnExit"
                Me.Close()
            ' ResetForm lays out only the windows whose flags are set. It opens nothing new.
            Case "btnResetForm"
                Call ResetForm()
        End Select
        
	End Sub
    ''' <summary>
    ''' Releases each driver whose family total is nonzero. It relies on the totals set in the Load
    ''' handler, which are zero for a family that was not detected or whose DLL was missing. The
    ''' 8132 and 8134 drivers are closed once per card index, from 0 to total minus 1. For example,
    ''' a total of 2 gives Close(0) and then Close(1). The other families need a single close call.
    ''' It is called at the end of the Closing handler, after the child windows are closed.
    ''' </summary>
    Public Sub close_card()
        Dim i As Integer = 0

        ' Called without a card index, unlike the 8132 and 8134 loops below.
        If Total_CARDS_PCI_8102 <> 0 Then
            B_8102_close()
        End If

        If Total_CARDS_PCI_8132 <> 0 Then
            For i = 0 To Total_CARDS_PCI_8132 - 1
                B_8132_Close(i)
            Next
        End If
        If Total_CARDS_PCI_8134 <> 0 Then
            For i = 0 To Total_CARDS_PCI_8134 - 1
                W_8134_Close(i)
            Next

        End If

        If Total_CARDS_PCI_8144 <> 0 Then
            B_8144_close()
        End If
        If Total_CARDS_PCI_8158 <> 0 Then
            B_8158_close()
        End If
        If Total_CARDS_PCI_8154 <> 0 Then
            B_8154_close()
        End If
        If Total_CARDS_PCI_8164 <> 0 Then
            B_8164_close()
        End If
        If Total_CARDS_PCI_8174 <> 0 Then
            B_8174_close()
        End If

    End Sub
End Class
