Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class fouraxisoperate34
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Public, so other code can set tool tips on this form's controls.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' cmd_STOP_4 is declared WithEvents, so any method in this class whose Handles clause names it
	''' is attached to the button's events when a button is assigned to the field. Assigning a
	''' different button later moves those handlers to the new one.
	''' </summary>
	Friend WithEvents cmd_STOP_4 As System.Windows.Forms.Button
	''' <summary>
	''' The labels are Friend, so any code in the same assembly can reach them, not just this form.
	''' Renaming or removing one means checking the rest of the project, not only this class.
	''' </summary>
	Friend WithEvents Label92 As System.Windows.Forms.Label
	Friend WithEvents Label93 As System.Windows.Forms.Label
	Friend WithEvents Label94 As System.Windows.Forms.Label
	Friend WithEvents Label95 As System.Windows.Forms.Label
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label42 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	''' <summary>
	''' Ten status PictureBoxes per suffix, one group for each of the suffixes 1 to 4.
	''' </summary>
	Friend WithEvents IO_Status_INP1 As System.Windows.Forms.PictureBox
	''' <summary>
	''' After INP1, the suffix-1 status pictures run ALM, SVON, RDY, MSD, ORG, EZ, PEL, MEL, PSD,
	''' which gives ten per group as the summary above says.
	''' </summary>
	Friend WithEvents IO_Status_ALM1 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_SVON1 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_RDY1 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_MSD1 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_ORG1 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_EZ1 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_PEL1 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_MEL1 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_PSD1 As System.Windows.Forms.PictureBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents Label37 As System.Windows.Forms.Label
	''' <summary>
	''' The suffix-2 group repeats the suffix-1 order exactly, from INP through PSD, so code that
	''' pairs the two groups by position lines up field for field.
	''' </summary>
	Friend WithEvents IO_Status_INP2 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_ALM2 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_SVON2 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_RDY2 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_MSD2 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_ORG2 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_EZ2 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_PEL2 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_MEL2 As System.Windows.Forms.PictureBox
	Friend WithEvents IO_Status_PSD2 As System.Windows.Forms.PictureBox
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents Label50 As System.Windows.Forms.Label
	Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents Label53 As System.Windows.Forms.Label
	Friend WithEvents Label55 As System.Windows.Forms.Label
	Friend WithEvents Label56 As System.Windows.Forms.Label
	Friend WithEvents Label57 As System.Windows.Forms.Label
	Friend WithEvents Label58 As System.Windows.Forms.Label
	''' <summary>
	''' Move_Delay_3 and the other TextBoxes ending in 3 hold their values as strings in Text. With
	''' Option Strict Off, any arithmetic on that text is converted implicitly at run time and
	''' throws InvalidCastException if the text is not a number.
	''' </summary>
	Friend WithEvents Move_Delay_3 As System.Windows.Forms.TextBox
	Friend WithEvents Label59 As System.Windows.Forms.Label
	''' <summary>
	''' GroupBox9 is a container. It is declared WithEvents like the other controls, so it can have
	''' handlers bound through Handles clauses in this class.
	''' </summary>
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	Friend WithEvents S_Acceleration_3 As System.Windows.Forms.TextBox
	Friend WithEvents S_Deceleration_3 As System.Windows.Forms.TextBox
	Friend WithEvents Label60 As System.Windows.Forms.Label
	Friend WithEvents Label61 As System.Windows.Forms.Label
	Friend WithEvents Label62 As System.Windows.Forms.Label
	Friend WithEvents Label63 As System.Windows.Forms.Label
	Friend WithEvents Label64 As System.Windows.Forms.Label
	''' <summary>
	''' Position3_1 and Position3_2 differ only in their trailing digit. Code that picks between
	''' them has to use the exact field name, because no collection or array groups them.
	''' </summary>
	Friend WithEvents Position3_1 As System.Windows.Forms.TextBox
	Friend WithEvents Position3_2 As System.Windows.Forms.TextBox
	''' <summary>
	''' Like every WithEvents field here, Distance3 holds Nothing until a control is assigned to it.
	''' Reading its properties before then raises NullReferenceException.
	''' </summary>
	Friend WithEvents Distance3 As System.Windows.Forms.TextBox
#End Region 
#Region "Upgrade Support "
	''' <summary>
	''' Shared, so a single reference serves every instance of this form type. It stays Nothing
	''' until assigned.
	''' </summary>
	Private Shared m_vb6FormDefInstance As fouraxisoperate34
	''' <summary>
	''' Shared Boolean that starts False and is common to all instances.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
#End Region 
	
	''' <summary>
	''' Private Integer that starts at 0.
	''' </summary>
	Dim para_flag As Integer
	''' <summary>
	''' Eight private Booleans, all False until set.
	''' </summary>
	Dim switch1 As Boolean
	''' <summary>
	''' Class-level Dim fields are Private and belong to each instance, unlike the two Shared
	''' upgrade fields. Every open copy of this form therefore keeps its own switch values and its
	''' own para_flag.
	''' </summary>
	Dim switch2 As Boolean
	Dim switch3 As Boolean
	Dim switch4 As Boolean
	Dim switch5 As Boolean
	Dim switch6 As Boolean
	Dim switch7 As Boolean
	''' <summary>
	''' switch8 is the last of the eight flags. Nothing declared here links the flags to one
	''' another, so each one changes only where code assigns it by name.
	''' </summary>
	Dim switch8 As Boolean
End Class
