' Lazily creates one shared Config64 form, tracks an initialization flag, and handles the buttons
' that close the form or save the configuration and report the result in a message box.
Option Strict Off
Option Explicit On
Partial Friend Class Config64
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Public Shared Property DefInstance() As Config64
		Get
			' A new form is built when none exists yet or the previous one was disposed, so
			' callers never receive a disposed form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag is true only while the constructor runs.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Config64()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Config64)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	Public Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
#End Region
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        DisplayData()
    End Sub

    Private Sub Close_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Close_Renamed.Click
        ' Resets both flags before Close, which may dispose this form.
        bolConfig64a = False
        DefInstance.IsInitializing = False
        Close()
    End Sub

    Private Sub Save_Config_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Save_Config.Click
        Try
            Save_Config64()
            ' Shown only if Save_Config64 returned without throwing; failures show the exception
            ' message instead.
            MsgBox("Save to " & WinDir & "\8164.ini & 8164MC.ini")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
