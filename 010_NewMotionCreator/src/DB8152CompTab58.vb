Option Strict Off
Option Explicit On
''' <summary>
''' Compare table of the selected 8158 card's DB8152: for each of the eight compare channels the
''' enable, the A and B compare values with their modes, and the output logic, kept in
''' DB8152Operate58a. Save Config writes them to 8158MC.ini.
''' </summary>
Partial Friend Class DB8152CompTab58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cached form handed out by DefInstance; Nothing until first requested and rebuilt once
    ''' disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As DB8152CompTab58
    ''' <summary>
    ''' True only during the constructor call made by DefInstance's getter.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' The form shown by the DB8152 operate screen. A new one is made when none exists or the last
    ''' one was disposed.
    ''' </summary>
    Public Shared Property DefInstance() As DB8152CompTab58
        Get
            ' A form closed after a modeless Show is disposed and cannot be shown again, so a new
            ' one is built and its Load fills the rows again.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New DB8152CompTab58()
                m_InitializingDefInstance = False
            End If
            ' Assigning to the property name sets the getter's return value.
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As DB8152CompTab58)
            ' Setting Nothing makes the next Get construct a new form.
            m_vb6FormDefInstance = Value
        End Set
    End Property
    ''' <summary>
    ''' 1 while DisplayData fills the controls, so the change handlers do not write back.
    ''' </summary>
    Dim para_flag As Integer

    Private Sub DB8152CompTab58_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call DisplayData()
    End Sub

    ''' <summary>
    ''' Runs whenever the form gets focus back, reloading every row and the card label from
    ''' DB8152Operate58a and intChoiceCardNo.
    ''' </summary>
    Private Sub DB8152CompTab58_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Call DisplayData()
    End Sub

    ''' <summary>
    ''' Row i shows channel i: the controls are named after the array with the channel number
    ''' appended, as the keys in 8158MC.ini are.
    ''' </summary>
    Private Sub DisplayData()
        Dim i As Integer
        ' Each Checked or Text assignment below fires its handler at once; the handlers check this
        ' flag before touching the arrays.
        para_flag = 1
        Card_Label.Text = "Card " & intChoiceCardNo
        For i = 0 To 7
            ' Only a stored 1 checks the box; 0 or any other value leaves it unchecked.
            CType(Me.Controls("cmp_enable" & i), System.Windows.Forms.CheckBox).Checked = (DB8152Operate58a.DB8152_cmp_enable(intChoiceCardNo, i) = 1)
            ' The lookup by name searches only the form's own Controls collection, so these
            ' controls must be placed directly on the form.
            Me.Controls("rcmpa" & i).Text = CStr(DB8152Operate58a.DB8152_rcmpa(intChoiceCardNo, i))
            Me.Controls("rcmpamode" & i).Text = CStr(DB8152Operate58a.DB8152_rcmpamode(intChoiceCardNo, i))
            Me.Controls("rcmpb" & i).Text = CStr(DB8152Operate58a.DB8152_rcmpb(intChoiceCardNo, i))
            Me.Controls("rcmpbmode" & i).Text = CStr(DB8152Operate58a.DB8152_rcmpbmode(intChoiceCardNo, i))
            CType(Me.Controls("cmp_logic" & i), System.Windows.Forms.CheckBox).Checked = (DB8152Operate58a.DB8152_cmp_logic(intChoiceCardNo, i) = 1)
        Next i
        ' Reset after the loop so the user's own edits are written through.
        para_flag = 0
    End Sub

    Private Sub cmp_enable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmp_enable0.CheckedChanged, cmp_enable1.CheckedChanged, cmp_enable2.CheckedChanged, cmp_enable3.CheckedChanged, cmp_enable4.CheckedChanged, cmp_enable5.CheckedChanged, cmp_enable6.CheckedChanged, cmp_enable7.CheckedChanged
        Dim i As Integer
        If para_flag = 1 Then Exit Sub
        ' Last character of the name is the channel: cmp_enable3 yields "3", channel 3; this works
        ' only for the single-digit channels 0 to 7.
        i = CInt(Microsoft.VisualBasic.Right(sender.Name, 1))
        DB8152Operate58a.DB8152_cmp_enable(intChoiceCardNo, i) = IIf(sender.Checked, 1, 0)
    End Sub

    Private Sub rcmpa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rcmpa0.TextChanged, rcmpa1.TextChanged, rcmpa2.TextChanged, rcmpa3.TextChanged, rcmpa4.TextChanged, rcmpa5.TextChanged, rcmpa6.TextChanged, rcmpa7.TextChanged
        Dim i As Integer
        If para_flag = 1 Then Exit Sub
        i = CInt(Microsoft.VisualBasic.Right(sender.Name, 1))
        ' IsNumeric passes "4.5" and "2e2"; CInt rounds halves to even, storing 4 and 200.
        If IsNumeric(sender.Text) Then
            DB8152Operate58a.DB8152_rcmpa(intChoiceCardNo, i) = CInt(sender.Text)
        Else
            ' Non-numeric text such as an empty box is overwritten with the stored value, which
            ' re-fires this handler with numeric text and stores that same value again.
            sender.Text = CStr(DB8152Operate58a.DB8152_rcmpa(intChoiceCardNo, i))
        End If
    End Sub

    ''' <summary>
    ''' A compare mode of the channel, checked and restored like rcmpa.
    ''' </summary>
    Private Sub rcmpamode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rcmpamode0.TextChanged, rcmpamode1.TextChanged, rcmpamode2.TextChanged, rcmpamode3.TextChanged, rcmpamode4.TextChanged, rcmpamode5.TextChanged, rcmpamode6.TextChanged, rcmpamode7.TextChanged
        Dim i As Integer
        If para_flag = 1 Then Exit Sub
        i = CInt(Microsoft.VisualBasic.Right(sender.Name, 1))
        If IsNumeric(sender.Text) Then
            DB8152Operate58a.DB8152_rcmpamode(intChoiceCardNo, i) = CInt(sender.Text)
        Else
            sender.Text = CStr(DB8152Operate58a.DB8152_rcmpamode(intChoiceCardNo, i))
        End If
    End Sub

    ''' <summary>
    ''' B compare value, same rules as the A value.
    ''' </summary>
    Private Sub rcmpb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rcmpb0.TextChanged, rcmpb1.TextChanged, rcmpb2.TextChanged, rcmpb3.TextChanged, rcmpb4.TextChanged, rcmpb5.TextChanged, rcmpb6.TextChanged, rcmpb7.TextChanged
        Dim i As Integer
        If para_flag = 1 Then Exit Sub
        i = CInt(Microsoft.VisualBasic.Right(sender.Name, 1))
        If IsNumeric(sender.Text) Then
            DB8152Operate58a.DB8152_rcmpb(intChoiceCardNo, i) = CInt(sender.Text)
        Else
            sender.Text = CStr(DB8152Operate58a.DB8152_rcmpb(intChoiceCardNo, i))
        End If
    End Sub

    Private Sub rcmpbmode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rcmpbmode0.TextChanged, rcmpbmode1.TextChanged, rcmpbmode2.TextChanged, rcmpbmode3.TextChanged, rcmpbmode4.TextChanged, rcmpbmode5.TextChanged, rcmpbmode6.TextChanged, rcmpbmode7.TextChanged
        Dim i As Integer
        If para_flag = 1 Then Exit Sub
        i = CInt(Microsoft.VisualBasic.Right(sender.Name, 1))
        If IsNumeric(sender.Text) Then
            DB8152Operate58a.DB8152_rcmpbmode(intChoiceCardNo, i) = CInt(sender.Text)
        Else
            sender.Text = CStr(DB8152Operate58a.DB8152_rcmpbmode(intChoiceCardNo, i))
        End If
    End Sub

    Private Sub cmp_logic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmp_logic0.CheckedChanged, cmp_logic1.CheckedChanged, cmp_logic2.CheckedChanged, cmp_logic3.CheckedChanged, cmp_logic4.CheckedChanged, cmp_logic5.CheckedChanged, cmp_logic6.CheckedChanged, cmp_logic7.CheckedChanged
        Dim i As Integer
        If para_flag = 1 Then Exit Sub
        i = CInt(Microsoft.VisualBasic.Right(sender.Name, 1))
        DB8152Operate58a.DB8152_cmp_logic(intChoiceCardNo, i) = IIf(sender.Checked, 1, 0)
    End Sub

    Private Sub Save_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Config.Click
        ' Until this call the edits exist only in the DB8152Operate58a arrays.
        DB8152Operate58a.Save_Config58()
        MsgBox("Save to " & WinDir & "\8158.ini & 8158MC.ini")
    End Sub

    Private Sub Close_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Renamed.Click
        ' The closed form is disposed and DefInstance rebuilds it on next use; unsaved values
        ' remain in the arrays.
        Me.Close()
    End Sub

End Class
