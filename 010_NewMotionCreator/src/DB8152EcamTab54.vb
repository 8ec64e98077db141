' Declares part of a Windows Forms form class that holds a shared instance slot, initialization
' flags and two integer flags.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class DB8152EcamTab54
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    Private components As System.ComponentModel.IContainer
#End Region

    ''' <summary>
    ''' Shared fields belong to the class, so every instance of this form sees the same slot.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As DB8152EcamTab54
    Private Shared m_InitializingDefInstance As Boolean
    Private para_flag As Integer
    Private load_jpg_flag As Integer
    Private m_IsInitializing As Boolean
End Class
