' Displays and resets a per-card table of master/slave value pairs held in shared arrays of
' DB8152Operate58a, indexed by intChoiceCardNo. A lazily created shared instance stands in for the
' form. Loading raises IsInitializing and sets para_flag to 1 only while DisplayData runs, and
' closing clears IsInitializing again. The default button rewrites the arrays and then calls
' DisplayData so the shown values match them.
Option Strict Off
Option Explicit On

Partial Friend Class DB8152EcamTab58
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private Shared m_vb6FormDefInstance As DB8152EcamTab58
    Private Shared m_InitializingDefInstance As Boolean
    Dim para_flag As Integer
    Dim load_jpg_flag As Integer
    Private m_IsInitializing As Boolean

    Public Shared Property DefInstance() As DB8152EcamTab58
        Get
            ' A new form is built when none exists or the previous one was disposed, so a disposed
            ' form is never returned.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New DB8152EcamTab58()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As DB8152EcamTab58)
            m_vb6FormDefInstance = Value
        End Set
    End Property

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
        DefInstance.IsInitializing = False
    End Sub

    Private Sub DB8152EcamTab58_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        DefInstance.IsInitializing = True

        ' para_flag is 1 only during this first DisplayData call; the default button's call runs
        ' with it at 0.
        para_flag = 1
        Call DisplayData()
        para_flag = 0
    End Sub

    Private Sub DB8152EcamTab58_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        DefInstance.IsInitializing = False
    End Sub

    ''' <summary>
    ''' Loads the default cam table of 120 points: master 360 at entry 0, then 3, 6, ... 357, and
    ''' slave 50000 + 50000 * sin(master degrees), rounded. Entries 120 to 127 are zeroed.
    ''' </summary>
    Private Sub Btn_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Default.Click
        Dim count As Integer

        ' Setting the count first makes the loop below fill entries 0 to 119 and zero entries 120
        ' to 127.
        DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) = 120

        For count = 0 To 127
            If count < DB8152Operate58a.DB8152_Ecam_Table_Count(intChoiceCardNo) Then
                If count = 0 Then
                    ' Entry 0 uses 360 rather than 0, but both have sine 0, so its slave value
                    ' rounds to 50000.
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, count) = 360
                Else
                    DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, count) = count * 3
                End If
                ' Example: count 30 gives master 90, sine 1, slave 100000; count 90 gives master
                ' 270, slave 0.
                DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, count) = CInt(50000 + 50000 * System.Math.Sin(DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, count) * System.Math.PI / 180))
            Else
                DB8152Operate58a.DB8152_Ecam_Table_Master(intChoiceCardNo, count) = 0
                DB8152Operate58a.DB8152_Ecam_Table_Slave(intChoiceCardNo, count) = 0
            End If
        Next count

        Call DisplayData()
    End Sub
End Class
