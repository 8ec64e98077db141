Option Strict Off
Option Explicit On
''' <summary>
''' Application.DoEvents as the program's calls expect it, many of them on its worker threads: on
''' Windows a thread without windows of its own has no messages, so its DoEvents returns at once.
''' Under Mono all threads share one X11 connection, and pumping it from a worker thread crashes in
''' libX11 (SIGSEGV in XFilterEvent), so here only the thread of the windows pumps.
''' </summary>
Friend NotInheritable Class Application
	Public Shared Sub DoEvents()
		Dim forms As System.Windows.Forms.FormCollection = System.Windows.Forms.Application.OpenForms
		If forms.Count = 0 OrElse Not forms(0).InvokeRequired Then System.Windows.Forms.Application.DoEvents()
	End Sub
End Class
