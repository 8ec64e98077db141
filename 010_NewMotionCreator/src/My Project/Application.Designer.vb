Option Strict Off
Option Explicit On

Namespace My
	''' <summary>
	''' The start of the program: MotionCreatorPro is the main window, and closing it ends the program.
	''' </summary>
	Partial Friend Class MyApplication
		<Global.System.Diagnostics.DebuggerStepThrough()> _
		Public Sub New()
			MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
			Me.IsSingleInstance = False
			Me.EnableVisualStyles = True
			Me.SaveMySettingsOnExit = False
			Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
		End Sub

		<Global.System.Diagnostics.DebuggerStepThrough()> _
		Protected Overrides Sub OnCreateMainForm()
			Me.MainForm = Global.NewMotionCreator.MotionCreatorPro
		End Sub
	End Class
End Namespace
