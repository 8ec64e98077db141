Option Strict Off
Option Explicit On
Partial Public Class frmTreeView
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the shared instance that DefInstance hands out. It starts as Nothing and is filled on
    ''' the first Get. It is replaced whenever the stored form has been disposed, for example after
    ''' the user closes it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmTreeView
    ''' <summary>
    ''' True only while DefInstance runs the constructor for a new shared instance, and reset to
    ''' False straight afterwards. It marks the span in which that instance is being built.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Backing field for IsInitializing. It starts False for every new instance, so a freshly
    ''' constructed form ignores tree selections until its own Load handler has run to the end.
    ''' </summary>
    Dim m_IsInitializing As Boolean = False

    ''' <summary>
    ''' InitializeComponent comes from the designer half of this partial class and creates TreeView1
    ''' with its design-time nodes. Load clears those before it builds the real tree.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        '此調用是 Windows 窗體設計器所必需的。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The getter never returns a disposed form. Once the stored form has been closed and disposed,
    ''' the next Get builds a new instance, and that instance's Load runs again when it is first
    ''' shown.
    ''' </summary>
    Public Shared Property DefInstance() As frmTreeView
        Get
            ' OrElse short-circuits, so IsDisposed is read only when an instance exists. With
            ' Nothing stored, the test stops at the first condition.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag covers only the constructor call. Load does not run here; a WinForms
                ' form raises Load later, when it is first shown.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmTreeView()
                m_InitializingDefInstance = False
            End If
            ' In VB, assigning to the property name inside Get sets the return value. This returns
            ' either the stored instance or the one just created.
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmTreeView)
            ' Any value can be stored here, including Nothing or a form that is already disposed.
            ' The next Get replaces either of those with a new instance.
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Public view of m_IsInitializing. Load sets it through this property once the tree is
    ''' complete, while AfterSelect reads the field directly; both refer to the same per-instance
    ''' value.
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
    ''' Builds the tree from the global card tables, replacing whatever the tree held before. Model
    ''' sections run in a fixed order: 8132, 8134, 8102, 8144, 8158, 8154, 8164, 8174. That order is
    ''' the order of the model nodes under Motion.
    ''' </summary>
    Private Sub frmTreeView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loop counters shared by all eight model sections. j walks card slots and i walks the
        ' axes of one card, and each section's For loops reset them, so no value carries over
        ' between models.
        Dim i As Integer
        Dim j As Integer
        ' Each model keeps its own model node, Hardware node and Functions node in locals so that
        ' its section can move the selection back to them. MakeItem only adds under whatever is
        ' selected, so re-selecting a saved node is the only way to choose a parent.
        Dim Node_Motion As System.Windows.Forms.TreeNode
        Dim Node_8132 As System.Windows.Forms.TreeNode
        Dim Node_8132_Hardware As System.Windows.Forms.TreeNode
        Dim Node_8132_Functions As System.Windows.Forms.TreeNode
        Dim Node_8134 As System.Windows.Forms.TreeNode
        Dim Node_8134_Hardware As System.Windows.Forms.TreeNode
        Dim Node_8134_Functions As System.Windows.Forms.TreeNode
        Dim Node_8102 As System.Windows.Forms.TreeNode
        Dim Node_8102_Hardware As System.Windows.Forms.TreeNode
        Dim Node_8102_Functions As System.Windows.Forms.TreeNode
        Dim Node_8144 As System.Windows.Forms.TreeNode
        Dim Node_8144_Hardware As System.Windows.Forms.TreeNode
        Dim Node_8144_Functions As System.Windows.Forms.TreeNode
        Dim Node_8164 As System.Windows.Forms.TreeNode
        Dim Node_8164_Hardware As System.Windows.Forms.TreeNode
        Dim Node_8164_Functions As System.Windows.Forms.TreeNode
        Dim Node_8158 As System.Windows.Forms.TreeNode
        Dim Node_8158_Hardware As System.Windows.Forms.TreeNode
        Dim Node_8158_Functions As System.Windows.Forms.TreeNode
        Dim Node_8154 As System.Windows.Forms.TreeNode
        Dim Node_8154_Hardware As System.Windows.Forms.TreeNode
        Dim Node_8154_Functions As System.Windows.Forms.TreeNode
        Dim Node_8174 As System.Windows.Forms.TreeNode
        Dim Node_8174_Hardware As System.Windows.Forms.TreeNode
        Dim Node_8174_Functions As System.Windows.Forms.TreeNode

        ' This also removes the sample nodes that InitializeComponent puts in the tree, so only
        ' cards reported by the globals appear.
        TreeView1.Nodes.Clear() ' 刪除所有節點

        ' 產生根節點
        MakeItemRoot("FENVEVIA", 0)

        ' 產生第一層子節點
        MakeItem("Motion", 0)
        ' MakeItem left the new Motion node selected. Capturing it here gives every model section
        ' the same parent to return to.
        Node_Motion = TreeView1.SelectedNode

        '8102

        If [Global].Total_CARDS_PCI_8102 <> 0 Then
            ' The 8102 cards are re-initialised here, before any tree section runs. The 8102
            ' section further down then reads the status table as it stands after this call.
            HSL_Motion.B_8102_close()
            ' Holds the ID mode passed to B_8102_initial: 1 for manual card IDs, 0 for automatic.
            Dim I_8102_Choice As Integer
            Dim strInput As String
            ' The prompt is built in three parts, option 0, option 1 and the request for input,
            ' with a blank line between each.
            strInput = ""
            strInput = strInput & "0.Auto select Card ID"
            strInput = strInput & vbCrLf & vbCrLf & "1.Manual select Card ID"
            strInput = strInput & vbCrLf & vbCrLf & "<Input 0 or 1>"
            ' InputBox is modal, so the whole tree build waits here until the user answers. The
            ' reply replaces the prompt text in the same variable.
            strInput = InputBox(strInput, "Input 8102 Cards Manual_ID")

            ' Any reply other than exactly "1" selects automatic card IDs. That includes a
            ' cancelled InputBox, which returns an empty string.
            If strInput = "1" Then I_8102_Choice = 1 Else I_8102_Choice = 0
            ' Receives the card count as it stood before this block, plus the ID mode from the
            ' prompt. CARDS_Status below is then given that same count together with the 8102
            ' maximum and the 8102 status table.
            HSL_Motion.B_8102_initial([Global].Total_CARDS_PCI_8102, I_8102_Choice)
            ' The total is overwritten with the CARDS_Status result. The 8102 tree section tests
            ' this refreshed value, not the count from before re-initialisation.
            [Global].Total_CARDS_PCI_8102 = [Global].CARDS_Status([Global].Total_CARDS_PCI_8102, [Global].MAX_CARDS_PCI_8102, [Global].CARDS_PCI_8102_Status)
        End If


        '8132
        If [Global].Total_CARDS_PCI_8132 <> 0 Then

            ' Each section first moves the selection back to Motion. MakeItem leaves the new node
            ' selected, so without this reset the next model would nest under the previous one.
            TreeView1.SelectedNode = Node_Motion
            ' The second argument is an image index. PCI-8132 and its Hardware and Functions nodes
            ' use 1, card nodes use 5, and axis and function leaves use 6.
            MakeItem("PCI-8132", 1)
            ' Saved so that both Hardware and Functions can be added under this model node, one
            ' after the other.
            Node_8132 = TreeView1.SelectedNode

            ' MakeItem has just left Node_8132 selected, so this assignment re-selects the same
            ' node. Every parent choice in the section is written out the same way, which keeps
            ' the nesting explicit.
            TreeView1.SelectedNode = Node_8132
            MakeItem("Hardware", 1)
            ' Saved so that each card iteration below can start from Hardware again, whatever the
            ' previous card left selected.
            Node_8132_Hardware = TreeView1.SelectedNode

            ' Every slot up to the maximum is scanned, and only slots whose status is True get a
            ' node. Card numbers can therefore skip: if only slots 0 and 2 are present, the nodes
            ' are Card 0 and Card 2.
            For j = 0 To [Global].MAX_CARDS_PCI_8132 - 1

                ' 產生Card第二層子節點
                TreeView1.SelectedNode = Node_8132_Hardware

                ' Status is indexed by j from 0 to MAX_CARDS_PCI_8132 - 1, so the 8132 status
                ' table needs an entry for every slot below that maximum. A slot whose entry is
                ' False adds nothing, not even an empty card node.
                If [Global].CARDS_PCI_8132_Status(j) = True Then

                    ' The card node stays selected, so the axis nodes below go under it.
                    ' MakeItemSameRoot returns the selection to the card after each axis.
                    MakeItem("Card " & j, 5)

                    ' Axis numbers count across the whole model, not per card: axis = 2 * card +
                    ' i. For example, card 1 gives Axis 2 and Axis 3. The count of 2 must agree
                    ' with intMaxChoiceAxis for PCI-8132 in RenewChoiceCardAxis.
                    For i = 0 To 1

                        ' 產生Axis子節點

                        MakeItemSameRoot("Axis " & 2 * j + i, 6)

                    Next

                End If

            Next

            ' Returning to the model node makes Functions a sibling of Hardware. Without it,
            ' Functions would nest under whichever card was selected last.
            TreeView1.SelectedNode = Node_8132
            MakeItem("Functions", 1)
            ' Saved and re-selected at once below, so the function leaves hang under Functions and
            ' not under the model node.
            Node_8132_Functions = TreeView1.SelectedNode

            ' MakeItemSameRoot puts the selection back on Functions after each leaf. The leaves
            ' therefore become siblings, and they appear in the order the calls are written.
            TreeView1.SelectedNode = Node_8132_Functions
            ' Function leaf texts are compared literally in TreeView1_AfterSelect. A renamed leaf
            ' here stops opening its window unless the Select Case strings change too.
            MakeItemSameRoot("1-Axes Operate", 6)
            ' Under PCI-8132, the AfterSelect case opens Operate32, twoaxisoperate32 and
            ' TwoDMotion32 for these three leaves. Any other leaf text falls through to frmPic32.
            MakeItemSameRoot("2-Axes Operate", 6)
            MakeItemSameRoot("2D-Motion", 6)

        End If

        '8134
        If [Global].Total_CARDS_PCI_8134 <> 0 Then

            ' PCI-8134 is added only when its card total is non-zero, after PCI-8132 if that model
            ' was added, so it appears as the next sibling under Motion.
            TreeView1.SelectedNode = Node_Motion
            ' PCI-8134 uses image 2 for its model, Hardware and Functions nodes.
            MakeItem("PCI-8134", 2)
            Node_8134 = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8134
            MakeItem("Hardware", 2)
            Node_8134_Hardware = TreeView1.SelectedNode

            ' Same slot scan as PCI-8132, here over MAX_CARDS_PCI_8134 slots and the 8134 status
            ' table.
            For j = 0 To [Global].MAX_CARDS_PCI_8134 - 1

                TreeView1.SelectedNode = Node_8134_Hardware

                ' A present card adds one card node and four axis leaves. Absent slots leave gaps
                ' in both card and axis numbering, so card 2 alone shows Axis 8 to Axis 11.
                If [Global].CARDS_PCI_8134_Status(j) = True Then


                    MakeItem("Card " & j, 5)

                    ' The bound 3 gives four axes per card. It must agree with the multiplier 4
                    ' below and with intMaxChoiceAxis = 4 for PCI-8134 in RenewChoiceCardAxis.
                    For i = 0 To 3

                        ' Four axes per card: card 1 gives Axis 4 to Axis 7.
                        MakeItemSameRoot("Axis " & 4 * j + i, 6)

                    Next

                End If

            Next


            ' Back to the model node, so Functions becomes the second child of PCI-8134.
            TreeView1.SelectedNode = Node_8134
            MakeItem("Functions", 2)
            Node_8134_Functions = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8134_Functions
            ' The PCI-8134 function list is the only one of the first three models with 4-Axes
            ' Operate; under this model that leaf opens fouraxisoperate34.
            MakeItemSameRoot("1-Axes Operate", 6)
            MakeItemSameRoot("2-Axes Operate", 6)
            MakeItemSameRoot("4-Axes Operate", 6)

        End If


        '8102
        If [Global].Total_CARDS_PCI_8102 <> 0 Then

            ' PCI-8102 comes third under Motion, although its cards are handled before any section
            ' runs. Only this section depends on the re-initialisation done at the top of Load.
            TreeView1.SelectedNode = Node_Motion
            MakeItem("PCI-8102", 3)
            Node_8102 = TreeView1.SelectedNode

            ' PCI-8102 uses image 3 for its model, Hardware and Functions nodes.
            TreeView1.SelectedNode = Node_8102
            MakeItem("Hardware", 3)
            Node_8102_Hardware = TreeView1.SelectedNode

            ' Scans every slot up to MAX_CARDS_PCI_8102, so the slot count depends on that
            ' maximum, not on the refreshed total.
            For j = 0 To [Global].MAX_CARDS_PCI_8102 - 1

                TreeView1.SelectedNode = Node_8102_Hardware

                ' Only slots marked True in the status table passed to CARDS_Status get a node.
                If [Global].CARDS_PCI_8102_Status(j) = True Then


                    MakeItem("Card " & j, 5)

                    ' Two axes per card, as for PCI-8132: card 3 gives Axis 6 and Axis 7, matching
                    ' intMaxChoiceAxis = 2 for PCI-8102.
                    For i = 0 To 1

                        MakeItemSameRoot("Axis " & 2 * j + i, 6)

                    Next

                End If

            Next


            ' Back to the model node, so Functions sits beside Hardware.
            TreeView1.SelectedNode = Node_8102
            MakeItem("Functions", 3)
            Node_8102_Functions = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8102_Functions
            ' PCI-8102 has four function leaves. XY-Interpolation appears only here and under
            ' PCI-8164, and under this model it opens XYInterpolation02.
            MakeItemSameRoot("1-Axes Operate", 6)
            MakeItemSameRoot("2-Axes Operate", 6)
            MakeItemSameRoot("2D-Motion", 6)
            MakeItemSameRoot("XY-Interpolation", 6)

        End If

        '8144
        If [Global].Total_CARDS_PCI_8144 <> 0 Then

            ' From PCI-8144 onward, every model section reuses the same image index for its model,
            ' Hardware and Functions nodes.
            TreeView1.SelectedNode = Node_Motion
            MakeItem("PCI-8144", 4)
            Node_8144 = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8144
            MakeItem("Hardware", 4)
            Node_8144_Hardware = TreeView1.SelectedNode

            ' Four axes per card: card 2 gives Axis 8 to Axis 11, matching intMaxChoiceAxis = 4
            ' for PCI-8144.
            For j = 0 To [Global].MAX_CARDS_PCI_8144 - 1

                TreeView1.SelectedNode = Node_8144_Hardware

                If [Global].CARDS_PCI_8144_Status(j) = True Then

                    MakeItem("Card " & j, 5)

                    ' The bound 3 and the multiplier 4 below must change together, or axis numbers
                    ' would overlap or skip between cards.
                    For i = 0 To 3

                        MakeItemSameRoot("Axis " & 4 * j + i, 6)

                    Next

                End If

            Next


            TreeView1.SelectedNode = Node_8144
            MakeItem("Functions", 4)
            Node_8144_Functions = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8144_Functions
            ' PCI-8144 gets only two function leaves, which the 8144 case dispatches to Operate44
            ' and fouraxisoperate44.
            MakeItemSameRoot("1-Axes Operate", 6)
            MakeItemSameRoot("4-Axes Operate", 6)

        End If

        '8158
        If [Global].Total_CARDS_PCI_8158 <> 0 Then

            ' PCI-8158 follows PCI-8144 under Motion when both are present.
            TreeView1.SelectedNode = Node_Motion
            ' Image 4 is shared by PCI-8144, 8158, 8154, 8164 and 8174.
            MakeItem("PCI-8158", 4)
            Node_8158 = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8158
            MakeItem("Hardware", 4)
            Node_8158_Hardware = TreeView1.SelectedNode

            ' For each present slot, PCI-8158 adds one card node and eight axis leaves, so a
            ' single card already produces Axis 0 to Axis 7.
            For j = 0 To [Global].MAX_CARDS_PCI_8158 - 1

                TreeView1.SelectedNode = Node_8158_Hardware

                If [Global].CARDS_PCI_8158_Status(j) = True Then

                    MakeItem("Card " & j, 5)

                    For i = 0 To 7

                        ' Eight axes per card: card 1 gives Axis 8 to Axis 15. This matches
                        ' intMaxChoiceAxis = 8 for PCI-8158.
                        MakeItemSameRoot("Axis " & 8 * j + i, 6)

                    Next

                End If
            Next


            TreeView1.SelectedNode = Node_8158
            MakeItem("Functions", 4)
            Node_8158_Functions = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8158_Functions
            ' PCI-8158 carries five function leaves. DB8152-ECAM exists only here and under
            ' PCI-8154, and opens DB8152Operate58 for this model.
            MakeItemSameRoot("1-Axes Operate", 6)
            MakeItemSameRoot("2-Axes Operate", 6)
            MakeItemSameRoot("4-Axes Operate", 6)
            MakeItemSameRoot("2D-Motion", 6)
            MakeItemSameRoot("DB8152-ECAM", 6)

        End If

        '8154
        If [Global].Total_CARDS_PCI_8154 <> 0 Then

            ' PCI-8154 is laid out like PCI-8158, with the same five function leaves, but with
            ' four axes per card.
            TreeView1.SelectedNode = Node_Motion
            MakeItem("PCI-8154", 4)
            Node_8154 = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8154
            MakeItem("Hardware", 4)
            Node_8154_Hardware = TreeView1.SelectedNode

            ' Scans MAX_CARDS_PCI_8154 slots against the 8154 status table.
            For j = 0 To [Global].MAX_CARDS_PCI_8154 - 1

                TreeView1.SelectedNode = Node_8154_Hardware

                If [Global].CARDS_PCI_8154_Status(j) = True Then

                    MakeItem("Card " & j, 5)

                    ' Four axes per card: card 1 gives Axis 4 to Axis 7, matching intMaxChoiceAxis
                    ' = 4 for PCI-8154.
                    For i = 0 To 3

                        MakeItemSameRoot("Axis " & 4 * j + i, 6)

                    Next

                End If
            Next


            TreeView1.SelectedNode = Node_8154
            MakeItem("Functions", 4)
            Node_8154_Functions = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8154_Functions
            ' These texts must match the PCI-8154 Select Case branches exactly. DB8152-ECAM here
            ' opens DB8152Operate54.
            MakeItemSameRoot("1-Axes Operate", 6)
            MakeItemSameRoot("2-Axes Operate", 6)
            MakeItemSameRoot("4-Axes Operate", 6)
            MakeItemSameRoot("2D-Motion", 6)
            MakeItemSameRoot("DB8152-ECAM", 6)

        End If

        '8164
        If [Global].Total_CARDS_PCI_8164 <> 0 Then

            ' PCI-8164 comes after PCI-8154, although its Select Case in AfterSelect is the last
            ' one.
            TreeView1.SelectedNode = Node_Motion
            MakeItem("PCI-8164", 4)
            Node_8164 = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8164
            MakeItem("Hardware", 4)
            Node_8164_Hardware = TreeView1.SelectedNode

            ' Scans MAX_CARDS_PCI_8164 slots against the 8164 status table.
            For j = 0 To [Global].MAX_CARDS_PCI_8164 - 1

                TreeView1.SelectedNode = Node_8164_Hardware

                If [Global].CARDS_PCI_8164_Status(j) = True Then

                    MakeItem("Card " & j, 5)

                    ' Four axes per card: card 3 gives Axis 12 to Axis 15.
                    For i = 0 To 3

                        MakeItemSameRoot("Axis " & 4 * j + i, 6)

                    Next

                End If
            Next


            TreeView1.SelectedNode = Node_8164
            MakeItem("Functions", 4)
            Node_8164_Functions = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8164_Functions
            ' The PCI-8164 list ends with XY-Interpolation, which opens XYInterpolation64. The
            ' first three leaves open windows inside Try blocks in AfterSelect.
            MakeItemSameRoot("1-Axes Operate", 6)
            MakeItemSameRoot("2-Axes Operate", 6)
            MakeItemSameRoot("4-Axes Operate", 6)
            MakeItemSameRoot("XY-Interpolation", 6)

        End If

        '8174
        If [Global].Total_CARDS_PCI_8174 <> 0 Then

            ' PCI-8174 is the last model section, so when present it is the last child of Motion.
            TreeView1.SelectedNode = Node_Motion
            MakeItem("PCI-8174", 4)
            Node_8174 = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8174
            MakeItem("Hardware", 4)
            Node_8174_Hardware = TreeView1.SelectedNode

            ' Scans MAX_CARDS_PCI_8174 slots against the 8174 status table.
            For j = 0 To [Global].MAX_CARDS_PCI_8174 - 1

                TreeView1.SelectedNode = Node_8174_Hardware

                If [Global].CARDS_PCI_8174_Status(j) = True Then

                    MakeItem("Card " & j, 5)

                    ' Four axes per card, matching intMaxChoiceAxis = 4 for PCI-8174.
                    For i = 0 To 3

                        MakeItemSameRoot("Axis " & 4 * j + i, 6)

                    Next

                End If
            Next


            TreeView1.SelectedNode = Node_8174
            MakeItem("Functions", 4)
            Node_8174_Functions = TreeView1.SelectedNode

            TreeView1.SelectedNode = Node_8174_Functions
            ' PCI-8174 has only these two function leaves, opening Operate74 and TwoDMotion74.
            MakeItemSameRoot("1-Axes Operate", 6)
            MakeItemSameRoot("2D-Motion", 6)

        End If

        ' Set only after the whole tree exists. Every MakeItem call above moves the selection and
        ' raises AfterSelect, and those events return early while this is False.
        IsInitializing = True
    End Sub
	
    ''' <summary>
    ''' Adds a child under the selected node and leaves the new node selected, so the next MakeItem
    ''' call nests one level deeper. The image index is applied to the new node.
    ''' </summary>
    Private Sub MakeItem(ByVal strNewItem As String, ByVal intNewItemImage As Integer)
        ' Read twice. First it holds the parent for the new node; after the selection moves, it
        ' holds the node that receives the image.
        Dim Selected_Node As System.Windows.Forms.TreeNode
        ' The new node lives only in the tree after this call. Callers find it again through
        ' SelectedNode.
        Dim New_Node As System.Windows.Forms.TreeNode

        ' Both blocks work on TreeView1 alone, so this helper only applies to this form's tree.
        With TreeView1
            ' 新增節點在現在選取節點底下
            New_Node = New System.Windows.Forms.TreeNode(strNewItem)
            ' Read before the new node is added, so it still refers to the node the caller
            ' selected as parent.
            Selected_Node = .SelectedNode
            ' With no selection, the new node becomes a top-level node.
            If Selected_Node Is Nothing Then
                ' Reached only when nothing is selected. Load calls MakeItemRoot first, which
                ' selects the root before any MakeItem call.
                .Nodes.Add(New_Node)
            Else
                ' Children are appended, so siblings appear in the order of the calls.
                Selected_Node.Nodes.Add(New_Node)
            End If
            ' 新節點變成現在選取節點
            New_Node.EnsureVisible()
            ' Changing the selection raises AfterSelect. During Load that event returns at once
            ' because m_IsInitializing is still False.
            .SelectedNode = New_Node
        End With

        ' By now the selection is the new node, so the image index goes onto that node and not
        ' onto its parent.
        With TreeView1
            Selected_Node = .SelectedNode
            ' 建立圖標
            If Selected_Node Is Nothing Then
                ' Only used when nothing is selected. It changes the control-wide default image,
                ' which affects every node without its own index.
                .ImageIndex = intNewItemImage
                .SelectedImageIndex = intNewItemImage
            Else
                ' The same index is used for both the normal and the selected image, so a node
                ' keeps its icon when it is clicked.
                Selected_Node.ImageIndex = intNewItemImage
                Selected_Node.SelectedImageIndex = intNewItemImage
            End If
        End With
    End Sub
	
    ''' <summary>
    ''' Adds a child under the selected node, then restores the selection to that same node.
    ''' Consecutive calls therefore produce siblings, not a chain.
    ''' </summary>
    Private Sub MakeItemSameRoot(ByVal strNewItem As String, ByVal intNewItemImage As Integer)
        ' Differs from MakeItem only in the last step, which puts the selection back on the
        ' parent.
        Dim Selected_Node As System.Windows.Forms.TreeNode
        Dim New_Node As System.Windows.Forms.TreeNode
        ' Captured before anything moves the selection; it is the node the selection returns to at
        ' the end.
        Dim Parent_Node As System.Windows.Forms.TreeNode

        ' The new leaf is built from the text alone. Its image is set in the second block, once
        ' the leaf is selected.
        With TreeView1
            New_Node = New System.Windows.Forms.TreeNode(strNewItem)

            ' The parent has to be captured before the selection moves to the new node. It is
            ' restored at the end.
            Parent_Node = TreeView1.SelectedNode

            ' Same node as Parent_Node at this point, used here as the place to add the leaf.
            Selected_Node = .SelectedNode
            ' With nothing selected, the leaf is added at top level and Parent_Node is Nothing, so
            ' the final step clears the selection again.
            If Selected_Node Is Nothing Then
                .Nodes.Add(New_Node)
            Else
                Selected_Node.Nodes.Add(New_Node)
            End If

            ' 新節點變成現在選取節點
            New_Node.EnsureVisible()
            ' The selection moves to the new leaf only so that the image block below can reach it.
            ' Each such move also raises AfterSelect, once for the leaf and once for the return to
            ' the parent.
            .SelectedNode = New_Node
        End With

        With TreeView1
            ' This is the new leaf, selected just above.
            Selected_Node = .SelectedNode

            ' 建立圖標
            If Selected_Node Is Nothing Then
                ' The control-wide fallback, used only when nothing is selected.
                .ImageIndex = intNewItemImage
                .SelectedImageIndex = intNewItemImage
            Else
                ' Axis and function leaves get their image here, on the node itself, so they do
                ' not depend on the control default set by MakeItemRoot.
                Selected_Node.ImageIndex = intNewItemImage
                Selected_Node.SelectedImageIndex = intNewItemImage
            End If
            ' 選取節點回到父節點
            .SelectedNode = Parent_Node
        End With
    End Sub
	
	
    ''' <summary>
    ''' Always adds a top-level node, whatever is selected.
    ''' </summary>
    Private Sub MakeItemRoot(ByVal strNewItem As String, ByVal intNewItemImage As Integer)
        ' Used once by Load to create the top-level node. Unlike MakeItem, it ignores the current
        ' selection.
        Dim New_Node As System.Windows.Forms.TreeNode
        Dim Selected_Node As System.Windows.Forms.TreeNode

        ' 新增根節點
        With TreeView1
            ' The root takes the text given by the caller. That text becomes the first segment of
            ' every FullPath that AfterSelect splits.
            New_Node = New System.Windows.Forms.TreeNode(strNewItem)
            ' These set the control-wide default image, which every node without its own index
            ' shows.
            .ImageIndex = intNewItemImage  ' 設定節點的圖標號碼
            .SelectedImageIndex = intNewItemImage
            ' Added to the tree's own node collection, so the node is top-level even when another
            ' node is selected.
            .Nodes.Add(New_Node)
            ' 新節點變成現在選取節點
            New_Node.EnsureVisible()
            ' Leaves the root selected, so the next MakeItem call in Load puts Motion under it.
            .SelectedNode = New_Node
        End With

        ' 設定根節點的圖標號碼
        With TreeView1
            ' This is the root selected just above. Setting its own index as well pins its icon if
            ' the control default changes later.
            Selected_Node = .SelectedNode
            Selected_Node.ImageIndex = intNewItemImage
            Selected_Node.SelectedImageIndex = intNewItemImage
        End With
    End Sub

    ''' <summary>
    ''' Splits the selected node's path into model, card or function name, and axis. It then closes
    ''' all sub-windows and opens the one matching the node.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' m_IsInitializing is True only after Load has finished building the tree. Until then
        ' selections open nothing.
        If m_IsInitializing = False Then Return
        ' Path segments after the split: index 0 root, 1 Motion, 2 model, 3 Hardware or Functions,
        ' 4 card or function leaf, 5 axis.
        Dim strSub() As String
        ' Walks every segment. Only indices 2, 4 and 5 are stored, so the root, Motion and the
        ' Hardware or Functions segment are dropped.
        Dim i As Integer
        ' Built from the node texts of the selected node and its ancestors.
        Dim strFullPath As String
        ' Display FullPath

        [Global].TreeViewCardType = ""
        ' Together with the type cleared above, these resets make sure that a field the current
        ' path does not reach is empty rather than left over from the previous selection.
        [Global].TreeViewCardNo = ""
        [Global].TreeViewAxisNo = ""
        ' FullPath joins the node texts from the root down using the tree's PathSeparator, so it
        ' is only as long as the selected node is deep.
        strFullPath = TreeView1.SelectedNode.FullPath
        ' The path is split on a backslash, the TreeView's default PathSeparator. Example:
        ' "FENVEVIA\Motion\PCI-8134\Hardware\Card 1\Axis 5" gives type "PCI-8134", card "Card 1"
        ' and axis "Axis 5". For "FENVEVIA\Motion\PCI-8134\Functions\2-Axes Operate", the card
        ' field holds "2-Axes Operate". Index 3 (Hardware or Functions) is not kept. A backslash
        ' inside node text would shift these positions.
        strSub = Split(strFullPath, "\")
        ' Shorter paths leave the later fields as empty strings. For example, a Card node has no
        ' axis, and a model node has neither card nor axis.
        For i = 0 To UBound(strSub)
            ' A path of two segments, root and Motion, sets none of the three fields, so all of
            ' them stay empty.
            If i = 2 Then
                [Global].TreeViewCardType = strSub(i)
            ElseIf i = 4 Then
                ' For a function leaf this field holds the function name, which the Select Case
                ' below compares against its branch texts.
                [Global].TreeViewCardNo = strSub(i)
            ElseIf i = 5 Then
                ' Only axis leaves have a sixth segment. A non-empty axis field is what sends a
                ' selection to the Config branch.
                [Global].TreeViewAxisNo = strSub(i)
            End If
        Next


        ' 改變Global變數
        RenewChoiceCardAxis()
        ' 顯示卡片資訊
        [Global].DisplayCardInfo()
        ' 關閉子表單
        CloseSubForm()
        ' The UI thread is blocked for 200 ms between closing the old sub-windows and opening the
        ' new one.
        Threading.Thread.Sleep(200)
        ' 顯示選到的圖片，打開相對應的視窗

        Select Case [Global].TreeViewCardType
            ' Dispatch rule: an axis node opens the Config window, and a function leaf opens the
            ' window named by its text. Any other node under a model opens the frmPic window: the
            ' model, Hardware, Functions or a Card node. For the root or Motion the type is empty,
            ' no case matches and no window opens, although CloseSubForm has already closed
            ' everything. CloseSubForm has just cleared every flag tested below, so each selection
            ' creates a new window instance.
            Case "PCI-8132"
                ' 顯示並設定8132六個視窗結構
                If [Global].TreeViewAxisNo <> "" Then
                    ' The flag is False here after CloseSubForm, so the Else branch runs. Each
                    ' window's constructor takes no arguments; the selected card and axis exist
                    ' only in the globals filled before this Select Case.
                    If [Global].bolConfig32a = True Then
                        [Global].Config32a.Show()
                    Else
                        ' Each branch builds a new window of a type tied to this model and this
                        ' node kind, and stores it in its own global field.
                        [Global].Config32a = New Config32
                        ' Every sub-window takes the MdiParent of frmTreeView0 and the same
                        ' location (260, 0) and size (760, 650).
                        [Global].Config32a.MdiParent = frmTreeView0.MdiParent

                        ' Position and size are applied before Show, so the window opens with the
                        ' fixed bounds.
                        Config32a.Location = New System.Drawing.Point(260, 0)
                        Config32a.Size = New System.Drawing.Size(760, 650)
                        ' Show is modeless, so AfterSelect returns while the window stays open.
                        ' Close in CloseSubForm on the next selection ends it.
                        [Global].Config32a.Show()

                    End If
                    ' The flag is what CloseSubForm checks. Without it the window would stay open
                    ' after the next selection.
                    [Global].bolConfig32a = True
                ElseIf [Global].TreeViewCardNo = "1-Axes Operate" Then
                    ' 1-Axes Operate under PCI-8132 opens Operate32. No Try surrounds this one, so
                    ' a failure while opening is not caught here.
                    If [Global].bolOperate32a = True Then
                        [Global].Operate32a.Show()
                    Else
                        ' Built with no arguments, like every window in this dispatch.
                        [Global].Operate32a = New Operate32
                        [Global].Operate32a.MdiParent = frmTreeView0.MdiParent

                        Operate32a.Location = New System.Drawing.Point(260, 0)
                        Operate32a.Size = New System.Drawing.Size(760, 650)

                        [Global].Operate32a.Show()

                    End If
                    ' Set after the window is shown, so CloseSubForm finds and closes it on the
                    ' next selection.
                    [Global].bolOperate32a = True
                ElseIf [Global].TreeViewCardNo = "2-Axes Operate" Then
                    ' twoaxisoperate32 is the PCI-8132 window for the 2-Axes Operate leaf.
                    If [Global].boltwoaxisoperate32a = True Then
                        [Global].twoaxisoperate32a.Show()
                    Else
                        [Global].twoaxisoperate32a = New twoaxisoperate32
                        [Global].twoaxisoperate32a.MdiParent = frmTreeView0.MdiParent

                        twoaxisoperate32a.Location = New System.Drawing.Point(260, 0)
                        twoaxisoperate32a.Size = New System.Drawing.Size(760, 650)

                        [Global].twoaxisoperate32a.Show()

                    End If
                    [Global].boltwoaxisoperate32a = True
                ElseIf [Global].TreeViewCardNo = "2D-Motion" Then
                    ' TwoDMotion32 is the PCI-8132 window for the 2D-Motion leaf.
                    If [Global].bolTwoDMotion32a = True Then
                        [Global].TwoDMotion32a.Show()
                    Else
                        [Global].TwoDMotion32a = New TwoDMotion32
                        [Global].TwoDMotion32a.MdiParent = frmTreeView0.MdiParent

                        TwoDMotion32a.Location = New System.Drawing.Point(260, 0)
                        TwoDMotion32a.Size = New System.Drawing.Size(760, 650)

                        [Global].TwoDMotion32a.Show()

                    End If
                    [Global].bolTwoDMotion32a = True
                Else
                    ' Reached by the model, Hardware and Functions nodes and by each Card node,
                    ' because none of them has an axis field or a matching function text.
                    If [Global].bolfrmPic32a = True Then
                        [Global].frmPic32a.Show()
                    Else
                        [Global].frmPic32a = New frmPic32
                        [Global].frmPic32a.MdiParent = frmTreeView0.MdiParent

                        frmPic32a.Location = New System.Drawing.Point(260, 0)
                        frmPic32a.Size = New System.Drawing.Size(760, 650)

                        [Global].frmPic32a.Show()

                    End If
                    [Global].bolfrmPic32a = True
                End If
            ' PCI-8134 has five branches: axis, three function leaves and the frmPic fallback.
            Case "PCI-8134"
                ' 顯示並設定8134六個視窗結構
                If [Global].TreeViewAxisNo <> "" Then
                    ' Axis leaves of PCI-8134 open Config34, whatever the card or axis number.
                    If [Global].bolConfig34a = True Then
                        [Global].Config34a.Show()
                    Else
                        [Global].Config34a = New Config34
                        [Global].Config34a.MdiParent = frmTreeView0.MdiParent

                        Config34a.Location = New System.Drawing.Point(260, 0)
                        Config34a.Size = New System.Drawing.Size(760, 650)
                        [Global].Config34a.Show()

                    End If
                    [Global].bolConfig34a = True
                ElseIf [Global].TreeViewCardNo = "1-Axes Operate" Then
                    If [Global].bolOperate34a = True Then
                        [Global].Operate34a.Show()
                    Else
                        ' The constructor and bounds run outside the Try, so only an exception
                        ' raised by Show is caught.
                        [Global].Operate34a = New Operate34
                        [Global].Operate34a.MdiParent = frmTreeView0.MdiParent

                        Operate34a.Location = New System.Drawing.Point(260, 0)
                        Operate34a.Size = New System.Drawing.Size(760, 650)
                        ' Only Show is in the Try. An exception from Show disposes the instance, is
                        ' reported and leaves.
                        Try
                            [Global].Operate34a.Show()
                        Catch ex As Exception
                            ' Disposing releases the instance whose Show failed; the global field
                            ' still refers to it afterwards.
                            [Global].Operate34a.Dispose()
                            MsgBox(ex.Message)
                            ' Leaving here skips the flag assignment below, so bolOperate34a stays
                            ' False and CloseSubForm never calls Close on the disposed instance.
                            Exit Sub
                        End Try
                    End If
                    ' Reached only when Show succeeded, or when the flag was already set.
                    [Global].bolOperate34a = True
                ElseIf [Global].TreeViewCardNo = "2-Axes Operate" Then
                    If [Global].boltwoaxisoperate34a = True Then
                        [Global].twoaxisoperate34a.Show()
                    Else
                        ' fouraxisoperate34 is handled the same way as the other plain branches,
                        ' without a Try.
                        [Global].twoaxisoperate34a = New twoaxisoperate34
                        [Global].twoaxisoperate34a.MdiParent = frmTreeView0.MdiParent

                        twoaxisoperate34a.Location = New System.Drawing.Point(260, 0)
                        twoaxisoperate34a.Size = New System.Drawing.Size(760, 650)

                        [Global].twoaxisoperate34a.Show()

                    End If
                    [Global].boltwoaxisoperate34a = True
                ElseIf [Global].TreeViewCardNo = "4-Axes Operate" Then
                    If [Global].bolfouraxisoperate34a = True Then
                        [Global].fouraxisoperate34a.Show()
                    Else
                        ' 4-Axes Operate under PCI-8134 opens fouraxisoperate34.
                        [Global].fouraxisoperate34a = New fouraxisoperate34
                        [Global].fouraxisoperate34a.MdiParent = frmTreeView0.MdiParent

                        fouraxisoperate34a.Location = New System.Drawing.Point(260, 0)
                        fouraxisoperate34a.Size = New System.Drawing.Size(760, 650)

                        [Global].fouraxisoperate34a.Show()

                    End If
                    [Global].bolfouraxisoperate34a = True

                Else
                    ' The PCI-8134 fallback for model, Hardware, Functions and Card nodes opens
                    ' frmPic34.
                    If [Global].bolfrmPic34a = True Then
                        [Global].frmPic34a.Show()
                    Else
                        [Global].frmPic34a = New frmPic34
                        [Global].frmPic34a.MdiParent = frmTreeView0.MdiParent

                        frmPic34a.Location = New System.Drawing.Point(260, 0)
                        frmPic34a.Size = New System.Drawing.Size(760, 650)


                        [Global].frmPic34a.Show()

                    End If
                    [Global].bolfrmPic34a = True
                End If
            ' PCI-8102 has six branches, one for each of its four function leaves plus the axis
            ' and fallback branches.
            Case "PCI-8102"
                ' 顯示並設定8102六個視窗結構
                If [Global].TreeViewAxisNo <> "" Then
                    ' Axis leaves of PCI-8102 open Config02.
                    If [Global].bolConfig02a = True Then
                        [Global].Config02a.Show()
                    Else
                        [Global].Config02a = New Config02
                        [Global].Config02a.MdiParent = frmTreeView0.MdiParent

                        Config02a.Location = New System.Drawing.Point(260, 0)
                        Config02a.Size = New System.Drawing.Size(760, 650)
                        [Global].Config02a.Show()

                    End If
                    [Global].bolConfig02a = True
                ElseIf [Global].TreeViewCardNo = "1-Axes Operate" Then
                    If [Global].bolOperate02a = True Then
                        [Global].Operate02a.Show()
                    Else
                        [Global].Operate02a = New Operate02
                        [Global].Operate02a.MdiParent = frmTreeView0.MdiParent

                        Operate02a.Location = New System.Drawing.Point(260, 0)
                        Operate02a.Size = New System.Drawing.Size(760, 650)

                        [Global].Operate02a.Show()

                    End If
                    [Global].bolOperate02a = True
                ElseIf [Global].TreeViewCardNo = "2-Axes Operate" Then

                    ' twoaxisoperate02 is opened for 2-Axes Operate under PCI-8102.
                    If [Global].boltwoaxisoperate02a = True Then
                        [Global].twoaxisoperate02a.Show()
                    Else
                        [Global].twoaxisoperate02a = New twoaxisoperate02
                        [Global].twoaxisoperate02a.MdiParent = frmTreeView0.MdiParent

                        twoaxisoperate02a.Location = New System.Drawing.Point(260, 0)
                        twoaxisoperate02a.Size = New System.Drawing.Size(760, 650)

                        [Global].twoaxisoperate02a.Show()

                    End If
                    [Global].boltwoaxisoperate02a = True
                ElseIf [Global].TreeViewCardNo = "2D-Motion" Then
                    If [Global].bolTwoDMotion02a = True Then
                        [Global].TwoDMotion02a.Show()
                    Else
                        [Global].TwoDMotion02a = New TwoDMotion02
                        [Global].TwoDMotion02a.MdiParent = frmTreeView0.MdiParent

                        TwoDMotion02a.Location = New System.Drawing.Point(260, 0)
                        TwoDMotion02a.Size = New System.Drawing.Size(760, 650)

                        [Global].TwoDMotion02a.Show()

                    End If
                    [Global].bolTwoDMotion02a = True
                ElseIf [Global].TreeViewCardNo = "XY-Interpolation" Then
                    ' XY-Interpolation under PCI-8102 opens XYInterpolation02.
                    If [Global].bolXYInterpolation02a = True Then
                        [Global].XYInterpolation02a.Show()
                    Else
                        [Global].XYInterpolation02a = New XYInterpolation02
                        [Global].XYInterpolation02a.MdiParent = frmTreeView0.MdiParent

                        XYInterpolation02a.Location = New System.Drawing.Point(260, 0)
                        XYInterpolation02a.Size = New System.Drawing.Size(760, 650)

                        [Global].XYInterpolation02a.Show()

                    End If
                    [Global].bolXYInterpolation02a = True
                Else
                    ' The PCI-8102 fallback opens frmPic02.
                    If [Global].bolfrmPic02a = True Then
                        [Global].frmPic02a.Show()
                    Else
                        [Global].frmPic02a = New frmPic02
                        [Global].frmPic02a.MdiParent = frmTreeView0.MdiParent

                        frmPic02a.Location = New System.Drawing.Point(260, 0)
                        frmPic02a.Size = New System.Drawing.Size(760, 650)

                        [Global].frmPic02a.Show()

                    End If
                    [Global].bolfrmPic02a = True
                End If
            ' PCI-8144 dispatches on four texts, but two of them have empty branches.
            Case "PCI-8144"
                ' 顯示並設定8144六個視窗結構
                If [Global].TreeViewAxisNo <> "" Then
                    If [Global].bolConfig44a = True Then
                        [Global].Config44a.Show()
                    Else
                        [Global].Config44a = New Config44
                        [Global].Config44a.MdiParent = frmTreeView0.MdiParent

                        Config44a.Location = New System.Drawing.Point(260, 0)
                        Config44a.Size = New System.Drawing.Size(760, 650)
                        [Global].Config44a.Show()

                    End If
                    [Global].bolConfig44a = True
                ElseIf [Global].TreeViewCardNo = "1-Axes Operate" Then
                    ' 1-Axes Operate under PCI-8144 opens Operate44.
                    If [Global].bolOperate44a = True Then
                        [Global].Operate44a.Show()
                    Else
                        [Global].Operate44a = New Operate44
                        [Global].Operate44a.MdiParent = frmTreeView0.MdiParent

                        Operate44a.Location = New System.Drawing.Point(260, 0)
                        Operate44a.Size = New System.Drawing.Size(760, 650)

                        [Global].Operate44a.Show()

                    End If
                    [Global].bolOperate44a = True
                ElseIf [Global].TreeViewCardNo = "2-Axes Operate" Then
                ElseIf [Global].TreeViewCardNo = "4-Axes Operate" Then
                    ' The empty ElseIf branches before and after this one match texts that Load
                    ' never adds under PCI-8144. For this model they open nothing and set no flag.
                    If [Global].bolfouraxisoperate44a = True Then
                        [Global].fouraxisoperate44a.Show()
                    Else
                        [Global].fouraxisoperate44a = New fouraxisoperate44
                        [Global].fouraxisoperate44a.MdiParent = frmTreeView0.MdiParent

                        fouraxisoperate44a.Location = New System.Drawing.Point(260, 0)
                        fouraxisoperate44a.Size = New System.Drawing.Size(760, 650)

                        [Global].fouraxisoperate44a.Show()

                    End If
                    [Global].bolfouraxisoperate44a = True
                ElseIf [Global].TreeViewCardNo = "2D-Motion" Then
                Else
                    ' The PCI-8144 fallback opens frmPic44 for model, Hardware, Functions and Card
                    ' nodes.
                    If [Global].bolfrmPic44a = True Then
                        [Global].frmPic44a.Show()
                    Else
                        [Global].frmPic44a = New frmPic44
                        [Global].frmPic44a.MdiParent = frmTreeView0.MdiParent

                        frmPic44a.Location = New System.Drawing.Point(260, 0)
                        frmPic44a.Size = New System.Drawing.Size(760, 650)

                        [Global].frmPic44a.Show()

                    End If
                    [Global].bolfrmPic44a = True
                End If
            ' PCI-8158 has seven branches, matching its five function leaves plus axis and
            ' fallback.
            Case "PCI-8158"
                ' 顯示並設定8158六個視窗結構
                If [Global].TreeViewAxisNo <> "" Then
                    If [Global].bolConfig58a = True Then
                        [Global].Config58a.Show()
                    Else
                        [Global].Config58a = New Config58
                        [Global].Config58a.MdiParent = frmTreeView0.MdiParent

                        Config58a.Location = New System.Drawing.Point(260, 0)
                        Config58a.Size = New System.Drawing.Size(760, 650)
                        [Global].Config58a.Show()

                    End If
                    [Global].bolConfig58a = True
                ElseIf [Global].TreeViewCardNo = "1-Axes Operate" Then
                    ' 1-Axes Operate under PCI-8158 opens Operate58.
                    If [Global].bolOperate58a = True Then
                        [Global].Operate58a.Show()
                    Else
                        [Global].Operate58a = New Operate58
                        [Global].Operate58a.MdiParent = frmTreeView0.MdiParent

                        Operate58a.Location = New System.Drawing.Point(260, 0)
                        Operate58a.Size = New System.Drawing.Size(760, 650)


                        [Global].Operate58a.Show()

                    End If
                    [Global].bolOperate58a = True
                ElseIf [Global].TreeViewCardNo = "2-Axes Operate" Then
                    ' 2-Axes Operate under PCI-8158 opens twoaxisoperate58.
                    If [Global].boltwoaxisoperate58a = True Then
                        [Global].twoaxisoperate58a.Show()
                    Else
                        [Global].twoaxisoperate58a = New twoaxisoperate58
                        [Global].twoaxisoperate58a.MdiParent = frmTreeView0.MdiParent

                        twoaxisoperate58a.Location = New System.Drawing.Point(260, 0)
                        twoaxisoperate58a.Size = New System.Drawing.Size(760, 650)


                        [Global].twoaxisoperate58a.Show()

                    End If
                    [Global].boltwoaxisoperate58a = True
                ElseIf [Global].TreeViewCardNo = "4-Axes Operate" Then
                    ' 4-Axes Operate under PCI-8158 opens fouraxisoperate58.
                    If [Global].bolfouraxisoperate58a = True Then
                        [Global].fouraxisoperate58a.Show()
                    Else
                        [Global].fouraxisoperate58a = New fouraxisoperate58
                        [Global].fouraxisoperate58a.MdiParent = frmTreeView0.MdiParent

                        fouraxisoperate58a.Location = New System.Drawing.Point(260, 0)
                        fouraxisoperate58a.Size = New System.Drawing.Size(760, 650)


                        [Global].fouraxisoperate58a.Show()

                    End If
                    [Global].bolfouraxisoperate58a = True
                ElseIf [Global].TreeViewCardNo = "2D-Motion" Then
                    ' 2D-Motion under PCI-8158 opens TwoDMotion58.
                    If [Global].bolTwoDMotion58a = True Then
                        [Global].TwoDMotion58a.Show()
                    Else
                        [Global].TwoDMotion58a = New TwoDMotion58
                        [Global].TwoDMotion58a.MdiParent = frmTreeView0.MdiParent

                        TwoDMotion58a.Location = New System.Drawing.Point(260, 0)
                        TwoDMotion58a.Size = New System.Drawing.Size(760, 650)


                        [Global].TwoDMotion58a.Show()

                    End If
                    [Global].bolTwoDMotion58a = True
                ElseIf [Global].TreeViewCardNo = "DB8152-ECAM" Then
                    ' DB8152-ECAM under PCI-8158 opens DB8152Operate58. Its flag is among those
                    ' CloseSubForm checks last.
                    If [Global].bolDB8152Operate58a = True Then
                        [Global].DB8152Operate58a.Show()
                    Else
                        [Global].DB8152Operate58a = New DB8152Operate58
                        [Global].DB8152Operate58a.MdiParent = frmTreeView0.MdiParent

                        DB8152Operate58a.Location = New System.Drawing.Point(260, 0)
                        DB8152Operate58a.Size = New System.Drawing.Size(760, 650)


                        [Global].DB8152Operate58a.Show()

                    End If
                    [Global].bolDB8152Operate58a = True
                Else
                    ' The PCI-8158 fallback opens frmPic58.
                    If [Global].bolfrmPic58a = True Then
                        [Global].frmPic58a.Show()
                    Else
                        [Global].frmPic58a = New frmPic58
                        [Global].frmPic58a.MdiParent = frmTreeView0.MdiParent

                        frmPic58a.Location = New System.Drawing.Point(260, 0)
                        frmPic58a.Size = New System.Drawing.Size(760, 650)


                        [Global].frmPic58a.Show()

                    End If
                    [Global].bolfrmPic58a = True
                End If

            ' PCI-8154 mirrors PCI-8158 branch for branch, with 54 windows in place of 58.
            Case "PCI-8154"
                ' 顯示並設定8154六個視窗結構
                If [Global].TreeViewAxisNo <> "" Then
                    ' Axis leaves of PCI-8154 open Config54.
                    If [Global].bolConfig54a = True Then
                        [Global].Config54a.Show()
                    Else
                        [Global].Config54a = New Config54
                        [Global].Config54a.MdiParent = frmTreeView0.MdiParent

                        Config54a.Location = New System.Drawing.Point(260, 0)
                        Config54a.Size = New System.Drawing.Size(760, 650)
                        [Global].Config54a.Show()

                    End If
                    [Global].bolConfig54a = True
                ElseIf [Global].TreeViewCardNo = "1-Axes Operate" Then
                    If [Global].bolOperate54a = True Then
                        [Global].Operate54a.Show()
                    Else
                        [Global].Operate54a = New Operate54
                        [Global].Operate54a.MdiParent = frmTreeView0.MdiParent

                        Operate54a.Location = New System.Drawing.Point(260, 0)
                        Operate54a.Size = New System.Drawing.Size(760, 650)

                        [Global].Operate54a.Show()

                    End If
                    [Global].bolOperate54a = True
                ElseIf [Global].TreeViewCardNo = "2-Axes Operate" Then
                    ' 2-Axes Operate under PCI-8154 opens twoaxisoperate54.
                    If [Global].boltwoaxisoperate54a = True Then
                        [Global].twoaxisoperate54a.Show()
                    Else
                        [Global].twoaxisoperate54a = New twoaxisoperate54
                        [Global].twoaxisoperate54a.MdiParent = frmTreeView0.MdiParent

                        twoaxisoperate54a.Location = New System.Drawing.Point(260, 0)
                        twoaxisoperate54a.Size = New System.Drawing.Size(760, 650)

                        [Global].twoaxisoperate54a.Show()

                    End If
                    [Global].boltwoaxisoperate54a = True
                ElseIf [Global].TreeViewCardNo = "4-Axes Operate" Then
                    If [Global].bolfouraxisoperate54a = True Then
                        [Global].fouraxisoperate54a.Show()
                    Else
                        [Global].fouraxisoperate54a = New fouraxisoperate54
                        [Global].fouraxisoperate54a.MdiParent = frmTreeView0.MdiParent

                        fouraxisoperate54a.Location = New System.Drawing.Point(260, 0)
                        fouraxisoperate54a.Size = New System.Drawing.Size(760, 650)

                        [Global].fouraxisoperate54a.Show()

                    End If
                    [Global].bolfouraxisoperate54a = True
                ElseIf [Global].TreeViewCardNo = "2D-Motion" Then
                    ' 2D-Motion under PCI-8154 opens TwoDMotion54.
                    If [Global].bolTwoDMotion54a = True Then
                        [Global].TwoDMotion54a.Show()
                    Else
                        [Global].TwoDMotion54a = New TwoDMotion54
                        [Global].TwoDMotion54a.MdiParent = frmTreeView0.MdiParent

                        TwoDMotion54a.Location = New System.Drawing.Point(260, 0)
                        TwoDMotion54a.Size = New System.Drawing.Size(760, 650)


                        [Global].TwoDMotion54a.Show()

                    End If
                    [Global].bolTwoDMotion54a = True
                ElseIf [Global].TreeViewCardNo = "DB8152-ECAM" Then
                    ' DB8152-ECAM under PCI-8154 opens DB8152Operate54.
                    If [Global].bolDB8152Operate54a = True Then
                        [Global].DB8152Operate54a.Show()
                    Else
                        [Global].DB8152Operate54a = New DB8152Operate54
                        [Global].DB8152Operate54a.MdiParent = frmTreeView0.MdiParent

                        DB8152Operate54a.Location = New System.Drawing.Point(260, 0)
                        DB8152Operate54a.Size = New System.Drawing.Size(760, 650)


                        [Global].DB8152Operate54a.Show()

                    End If
                    [Global].bolDB8152Operate54a = True
                Else
                    If [Global].bolfrmPic54a = True Then
                        [Global].frmPic54a.Show()
                    Else
                        [Global].frmPic54a = New frmPic54
                        [Global].frmPic54a.MdiParent = frmTreeView0.MdiParent

                        frmPic54a.Location = New System.Drawing.Point(260, 0)
                        frmPic54a.Size = New System.Drawing.Size(760, 650)


                        [Global].frmPic54a.Show()

                    End If
                    [Global].bolfrmPic54a = True
                End If
            ' The order of the Case clauses does not matter, since each compares the type against
            ' a different exact string.
            Case "PCI-8174"
                ' 顯示 8174 視窗結構
                If [Global].TreeViewAxisNo <> "" Then
                    ' Axis leaves of PCI-8174 open Config74.
                    If [Global].bolConfig74a = True Then
                        [Global].Config74a.Show()
                    Else
                        [Global].Config74a = New Config74
                        [Global].Config74a.MdiParent = frmTreeView0.MdiParent

                        Config74a.Location = New System.Drawing.Point(260, 0)
                        Config74a.Size = New System.Drawing.Size(760, 650)


                        [Global].Config74a.Show()

                    End If
                    [Global].bolConfig74a = True
                ElseIf [Global].TreeViewCardNo = "1-Axes Operate" Then
                    ' 1-Axes Operate under PCI-8174 opens Operate74.
                    If [Global].bolOperate74a = True Then
                        [Global].Operate74a.Show()
                    Else
                        [Global].Operate74a = New Operate74
                        [Global].Operate74a.MdiParent = frmTreeView0.MdiParent

                        Operate74a.Location = New System.Drawing.Point(260, 0)
                        Operate74a.Size = New System.Drawing.Size(760, 650)

                        [Global].Operate74a.Show()

                    End If
                    [Global].bolOperate74a = True
                ElseIf [Global].TreeViewCardNo = "2D-Motion" Then
                    ' 2D-Motion under PCI-8174 opens TwoDMotion74.
                    If [Global].bolTwoDMotion74a = True Then
                        [Global].TwoDMotion74a.Show()
                    Else
                        [Global].TwoDMotion74a = New TwoDMotion74
                        [Global].TwoDMotion74a.MdiParent = frmTreeView0.MdiParent

                        TwoDMotion74a.Location = New System.Drawing.Point(260, 0)
                        TwoDMotion74a.Size = New System.Drawing.Size(760, 650)

                        [Global].TwoDMotion74a.Show()

                    End If
                    [Global].bolTwoDMotion74a = True
                Else
                    ' The PCI-8174 fallback opens frmPic74.
                    If [Global].bolfrmPic74a = True Then
                        [Global].frmPic74a.Show()
                    Else
                        [Global].frmPic74a = New frmPic74
                        [Global].frmPic74a.MdiParent = frmTreeView0.MdiParent

                        frmPic74a.Location = New System.Drawing.Point(260, 0)
                        frmPic74a.Size = New System.Drawing.Size(760, 650)


                        [Global].frmPic74a.Show()

                    End If
                    [Global].bolfrmPic74a = True
                End If
            ' PCI-8164 is the only model whose three Operate branches wrap construction, bounds
            ' and Show in a Try.
            Case "PCI-8164"
                ' 顯示 8164 視窗結構
                If [Global].TreeViewAxisNo <> "" Then
                    ' Axis leaves of PCI-8164 open Config64, without a Try.
                    If [Global].bolConfig64a = True Then
                        [Global].Config64a.Show()
                    Else
                        [Global].Config64a = New Config64
                        [Global].Config64a.MdiParent = frmTreeView0.MdiParent

                        Config64a.Location = New System.Drawing.Point(260, 0)
                        Config64a.Size = New System.Drawing.Size(760, 650)


                        [Global].Config64a.Show()

                    End If
                    [Global].bolConfig64a = True
                ElseIf [Global].TreeViewCardNo = "1-Axes Operate" Then
                    If [Global].bolOperate64a = True Then
                        [Global].Operate64a.Show()
                    Else
                        ' Unlike the PCI-8134 branch, the instance is built inside the Try too. An
                        ' exception disposes the instance, is reported and leaves.
                        Try
                            ' If this constructor throws, the assignment does not happen and the
                            ' field keeps its previous value, which is Nothing on first use.
                            [Global].Operate64a = New Operate64
                            [Global].Operate64a.MdiParent = frmTreeView0.MdiParent

                            Operate64a.Location = New System.Drawing.Point(260, 0)
                            Operate64a.Size = New System.Drawing.Size(760, 650)

                            [Global].Operate64a.Show()
                        Catch ex As Exception
                            ' The IsNot Nothing test keeps Dispose from being called on an empty
                            ' field when the constructor failed the first time.
                            If [Global].Operate64a IsNot Nothing Then [Global].Operate64a.Dispose()
                            MsgBox(ex.Message)
                            ' As in the PCI-8134 branch, leaving here keeps the flag False, so
                            ' CloseSubForm will not close this instance later.
                            Exit Sub
                        End Try

                    End If
                    [Global].bolOperate64a = True
                ElseIf [Global].TreeViewCardNo = "2-Axes Operate" Then
                    If [Global].boltwoaxisoperate64a = True Then
                        [Global].twoaxisoperate64a.Show()
                    Else
                        Try
                            ' Same Try pattern as 1-Axes Operate: a failure disposes what was
                            ' stored, shows the message and leaves with the flag still False.
                            [Global].twoaxisoperate64a = New twoaxisoperate64
                            [Global].twoaxisoperate64a.MdiParent = frmTreeView0.MdiParent

                            twoaxisoperate64a.Location = New System.Drawing.Point(260, 0)
                            twoaxisoperate64a.Size = New System.Drawing.Size(760, 650)

                            [Global].twoaxisoperate64a.Show()
                        Catch ex As Exception
                            If [Global].twoaxisoperate64a IsNot Nothing Then [Global].twoaxisoperate64a.Dispose()
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try

                    End If
                    [Global].boltwoaxisoperate64a = True
                ElseIf [Global].TreeViewCardNo = "4-Axes Operate" Then
                    If [Global].bolfouraxisoperate64a = True Then
                        [Global].fouraxisoperate64a.Show()
                    Else
                        Try
                            ' Same Try pattern, for fouraxisoperate64.
                            [Global].fouraxisoperate64a = New fouraxisoperate64
                            [Global].fouraxisoperate64a.MdiParent = frmTreeView0.MdiParent

                            fouraxisoperate64a.Location = New System.Drawing.Point(260, 0)
                            fouraxisoperate64a.Size = New System.Drawing.Size(760, 650)

                            [Global].fouraxisoperate64a.Show()
                        Catch ex As Exception
                            If [Global].fouraxisoperate64a IsNot Nothing Then [Global].fouraxisoperate64a.Dispose()
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try

                    End If
                    [Global].bolfouraxisoperate64a = True
                ElseIf [Global].TreeViewCardNo = "XY-Interpolation" Then
                    If [Global].bolXYInterpolation64a = True Then
                        [Global].XYInterpolation64a.Show()
                    Else
                        ' XY-Interpolation under PCI-8164 opens XYInterpolation64, outside any
                        ' Try.
                        [Global].XYInterpolation64a = New XYInterpolation64
                        [Global].XYInterpolation64a.MdiParent = frmTreeView0.MdiParent

                        XYInterpolation64a.Location = New System.Drawing.Point(260, 0)
                        XYInterpolation64a.Size = New System.Drawing.Size(760, 650)

                        [Global].XYInterpolation64a.Show()

                    End If
                    [Global].bolXYInterpolation64a = True
                Else
                    ' The PCI-8164 fallback opens frmPic64.
                    If [Global].bolfrmPic64a = True Then
                        [Global].frmPic64a.Show()
                    Else
                        [Global].frmPic64a = New frmPic64
                        [Global].frmPic64a.MdiParent = frmTreeView0.MdiParent

                        frmPic64a.Location = New System.Drawing.Point(260, 0)
                        frmPic64a.Size = New System.Drawing.Size(760, 650)


                        [Global].frmPic64a.Show()

                    End If
                    [Global].bolfrmPic64a = True
                End If
        End Select

    End Sub
	
	''' <summary>
	''' Closes every sub-window whose flag is True and clears that flag. A window opened without
	''' setting a flag, or a window type with no check here, stays open across selections. A new
	''' window type needs both a flag check here and a case in TreeView1_AfterSelect.
	''' </summary>
	Private Sub CloseSubForm()

        ' 關閉子表單

        If [Global].bolConfig32a = True Then
            ' Close on a form shown with Show also disposes it, so the instance cannot be shown
            ' again. Clearing the flag is what makes AfterSelect build a new one.
            [Global].Config32a.Close()
            [Global].bolConfig32a = False
        End If
		
        If [Global].bolConfig34a = True Then
            [Global].Config34a.Close()
            [Global].bolConfig34a = False
        End If
		
        If [Global].bolConfig02a = True Then
            [Global].Config02a.Close()
            [Global].bolConfig02a = False
        End If
		
        If [Global].bolConfig44a = True Then
            [Global].Config44a.Close()
            [Global].bolConfig44a = False
        End If
		
        If [Global].bolConfig58a = True Then
            [Global].Config58a.Close()
            [Global].bolConfig58a = False
        End If
		
        If [Global].bolConfig54a = True Then
            [Global].Config54a.Close()
            [Global].bolConfig54a = False
        End If
		
        If [Global].bolConfig64a = True Then
            [Global].Config64a.Close()
            [Global].bolConfig64a = False
        End If

        If [Global].bolConfig74a = True Then
            [Global].Config74a.Close()
            [Global].bolConfig74a = False
        End If

        ' Operate windows: one check per model, eight in all, matching the 1-Axes Operate branch
        ' of every Case.
        If [Global].bolOperate32a = True Then
            [Global].Operate32a.Close()
            [Global].bolOperate32a = False
        End If
		
        If [Global].bolOperate34a = True Then
            [Global].Operate34a.Close()
            [Global].bolOperate34a = False
        End If
		
        If [Global].bolOperate02a = True Then
            [Global].Operate02a.Close()
            [Global].bolOperate02a = False
        End If
		
        If [Global].bolOperate44a = True Then
            [Global].Operate44a.Close()
            [Global].bolOperate44a = False
        End If
		
        If [Global].bolOperate58a = True Then
            [Global].Operate58a.Close()
            [Global].bolOperate58a = False
        End If
		
        If [Global].bolOperate54a = True Then
            [Global].Operate54a.Close()
            [Global].bolOperate54a = False
        End If
		
        If [Global].bolOperate64a = True Then
            [Global].Operate64a.Close()
            [Global].bolOperate64a = False
        End If

        If [Global].bolOperate74a = True Then
            [Global].Operate74a.Close()
            [Global].bolOperate74a = False
        End If

        ' Two-axis windows: checks exist for the six models whose Case opens one, so PCI-8144 and
        ' PCI-8174 have none.
        If [Global].boltwoaxisoperate02a = True Then
            [Global].twoaxisoperate02a.Close()
            [Global].boltwoaxisoperate02a = False
        End If
		
        If [Global].boltwoaxisoperate32a = True Then
            [Global].twoaxisoperate32a.Close()
            [Global].boltwoaxisoperate32a = False
        End If
		
        If [Global].boltwoaxisoperate34a = True Then
            [Global].twoaxisoperate34a.Close()
            [Global].boltwoaxisoperate34a = False
        End If
		
        If [Global].boltwoaxisoperate58a = True Then
            [Global].twoaxisoperate58a.Close()
            [Global].boltwoaxisoperate58a = False
        End If
		
        If [Global].boltwoaxisoperate54a = True Then
            [Global].twoaxisoperate54a.Close()
            [Global].boltwoaxisoperate54a = False
        End If
		
        If [Global].boltwoaxisoperate64a = True Then
            [Global].twoaxisoperate64a.Close()
            [Global].boltwoaxisoperate64a = False
        End If
		

        ' Four-axis windows: five checks, one for each Case with a working 4-Axes Operate branch.
        If [Global].bolfouraxisoperate34a = True Then
            [Global].fouraxisoperate34a.Close()
            [Global].bolfouraxisoperate34a = False
        End If
      
        If [Global].bolfouraxisoperate44a = True Then
            [Global].fouraxisoperate44a.Close()
            [Global].bolfouraxisoperate44a = False
        End If
		
        If [Global].bolfouraxisoperate58a = True Then
            [Global].fouraxisoperate58a.Close()
            [Global].bolfouraxisoperate58a = False
        End If
		
        If [Global].bolfouraxisoperate54a = True Then
            [Global].fouraxisoperate54a.Close()
            [Global].bolfouraxisoperate54a = False
        End If

        If [Global].bolfouraxisoperate64a = True Then
            [Global].fouraxisoperate64a.Close()
            [Global].bolfouraxisoperate64a = False
        End If
		
        ' 2D-Motion windows: five checks, for PCI-8102, 8158, 8154, 8132 and 8174, the Cases that
        ' open one.
        If [Global].bolTwoDMotion02a = True Then
            [Global].TwoDMotion02a.Close()
            [Global].bolTwoDMotion02a = False
        End If
		
        If [Global].bolTwoDMotion58a = True Then
            [Global].TwoDMotion58a.Close()
            [Global].bolTwoDMotion58a = False
        End If
		
        If [Global].bolTwoDMotion54a = True Then
            [Global].TwoDMotion54a.Close()
            [Global].bolTwoDMotion54a = False
        End If

        If [Global].bolTwoDMotion32a = True Then
            [Global].TwoDMotion32a.Close()
            [Global].bolTwoDMotion32a = False
        End If

        If [Global].bolTwoDMotion74a = True Then
            [Global].TwoDMotion74a.Close()
            [Global].bolTwoDMotion74a = False
        End If

        ' XY-Interpolation windows exist only for PCI-8102 and PCI-8164.
        If [Global].bolXYInterpolation02a = True Then
            [Global].XYInterpolation02a.Close()
            [Global].bolXYInterpolation02a = False
        End If

        If [Global].bolXYInterpolation64a = True Then
            [Global].XYInterpolation64a.Close()
            [Global].bolXYInterpolation64a = False
        End If

        ' frmPic windows: one check per model, eight in all, matching every fallback branch.
        If [Global].bolfrmPic32a = True Then
            [Global].frmPic32a.Close()
            [Global].bolfrmPic32a = False
        End If
		
        If [Global].bolfrmPic34a = True Then
            [Global].frmPic34a.Close()
            [Global].bolfrmPic34a = False
        End If
		
        If [Global].bolfrmPic02a = True Then
            [Global].frmPic02a.Close()
            [Global].bolfrmPic02a = False
        End If
		
        If [Global].bolfrmPic44a = True Then
            [Global].frmPic44a.Close()
            [Global].bolfrmPic44a = False
        End If
		
        If [Global].bolfrmPic58a = True Then
            [Global].frmPic58a.Close()
            [Global].bolfrmPic58a = False
        End If
		
        If [Global].bolfrmPic54a = True Then
            [Global].frmPic54a.Close()
            [Global].bolfrmPic54a = False
        End If
		
        If [Global].bolfrmPic64a = True Then
            [Global].frmPic64a.Close()
            [Global].bolfrmPic64a = False
        End If

        If [Global].bolfrmPic74a = True Then
            [Global].frmPic74a.Close()
            [Global].bolfrmPic74a = False
        End If
          
        ' DB8152 windows exist only for PCI-8158 and PCI-8154. With these, every window
        ' AfterSelect can create has a matching check in this method.
        If [Global].bolDB8152Operate58a = True Then
            [Global].DB8152Operate58a.Close()
            [Global].bolDB8152Operate58a = False
        End If

        If [Global].bolDB8152Operate54a = True Then
            [Global].DB8152Operate54a.Close()
            [Global].bolDB8152Operate54a = False
        End If

    End Sub

    ''' <summary>
    ''' Copies the parsed tree selection into the Choice globals and converts card and axis text to
    ''' numbers. It also sets the card and axis limits for the selected model.
    ''' </summary>
    Private Sub RenewChoiceCardAxis()
        ' The three text fields are copied as they are, so ChoiceCardNo can hold a function name
        ' such as "2D-Motion" rather than a card label.
        [Global].ChoiceCardType = [Global].TreeViewCardType
        ' The Choice fields always describe the latest tree selection, because AfterSelect calls
        ' this method on every selection once Load is done.
        [Global].ChoiceCardNo = [Global].TreeViewCardNo
        [Global].choiceAxisNo = [Global].TreeViewAxisNo
        ' Only "Card n" text is converted to a number. Every other value leaves the card number at
        ' 0.
        If [Global].TreeViewCardNo = "" Then
            ' No card field means a model, Hardware or Functions node, or the root or Motion.
            intChoiceCardNo = 0
        ElseIf Strings.Left([Global].TreeViewCardNo, 4) = "Card" Then
            ' Takes the text after "Card" and trims it: "Card 12" gives " 12", then 12.
            intChoiceCardNo = CInt(Trim(Strings.Right([Global].TreeViewCardNo, Len([Global].TreeViewCardNo) - 4)))
        Else
            ' A function leaf such as "1-Axes Operate" fills the card field but is not a card, so
            ' the number falls back to 0.
            intChoiceCardNo = 0
        End If
        ' An empty axis field covers every node that is not an axis leaf.
        If [Global].TreeViewAxisNo = "" Then
            [Global].intChoiceAxisNo = 0
        Else
            ' The field only ever holds "Axis n" text built in Load: "Axis 13" gives 13. This is
            ' the model-wide axis number, so on a 4-axis model, Axis 5 belongs to card 1.
            [Global].intChoiceAxisNo = CInt(Trim(Strings.Right([Global].TreeViewAxisNo, Len([Global].TreeViewAxisNo) - 4)))
        End If
        ' Keyed on the copied type, so the limits describe the model under the selected node. The
        ' maximums are the same ones Load scanned.
        Select Case [Global].ChoiceCardType
            Case "PCI-8132"
                ' The card limit is the slot count, not the number of cards present. With only
                ' slots 0 and 2 present, it is still the full MAX_CARDS_PCI_8132.
                [Global].intMaxChoiceCard = MAX_CARDS_PCI_8132
                ' Axes per card. Each value here must match the inner axis loop count and the
                ' multiplier for that model in Load.
                [Global].intMaxChoiceAxis = 2
            Case "PCI-8134"
                [Global].intMaxChoiceCard = MAX_CARDS_PCI_8134
                [Global].intMaxChoiceAxis = 4
            Case "PCI-8102"
                [Global].intMaxChoiceCard = MAX_CARDS_PCI_8102
                [Global].intMaxChoiceAxis = 2
            Case "PCI-8144"
                [Global].intMaxChoiceCard = MAX_CARDS_PCI_8144
                [Global].intMaxChoiceAxis = 4
            Case "PCI-8158"
                [Global].intMaxChoiceCard = MAX_CARDS_PCI_8158
                ' PCI-8158 is the only model with eight axes per card. On this model, Axis 13 is 8
                ' * 1 + 5, that is card 1, axis 5 within the card.
                [Global].intMaxChoiceAxis = 8
            Case "PCI-8154"
                [Global].intMaxChoiceCard = MAX_CARDS_PCI_8154
                [Global].intMaxChoiceAxis = 4
            Case "PCI-8164"
                [Global].intMaxChoiceCard = MAX_CARDS_PCI_8164
                [Global].intMaxChoiceAxis = 4

            Case "PCI-8174"
                [Global].intMaxChoiceCard = MAX_CARDS_PCI_8174
                [Global].intMaxChoiceAxis = 4

            ' The root and Motion nodes have no card type, so both limits become 0.
            Case Else
                    ' Both limits drop to 0 for the root and Motion nodes, so no model's values
                    ' carry over from the previous selection.
                    [Global].intMaxChoiceCard = 0
                    [Global].intMaxChoiceAxis = 0

        End Select
    End Sub


End Class
