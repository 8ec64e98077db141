Option Strict Off
Option Explicit On

Partial Friend Class DB8152EcamTab58
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Components that are not controls are tracked here when they are created with this container.
    ''' Disposing the container disposes each of them.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Being Shared, this one reference is common to every instance of the form and lasts as long
    ''' as the process. A form held here stays reachable after it is closed, and a form shown
    ''' modelessly is disposed by Close. Code that reuses this reference has to treat an IsDisposed
    ''' instance as gone rather than show it again.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As DB8152EcamTab58
    ''' <summary>
    ''' Also Shared, so a True value set while one instance is being built is seen by every other
    ''' instance until it is set back. It starts as False.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' A class-level Dim is Private to the class. Each new instance starts with 0 until the field
    ''' is assigned.
    ''' </summary>
    Dim para_flag As Integer
    ''' <summary>
    ''' Like the field above, this is Private and starts at 0 for every new instance.
    ''' </summary>
    Dim load_jpg_flag As Integer
    ''' <summary>
    ''' This is the per-instance counterpart of the Shared flag above. Each new form starts with
    ''' False, whatever another instance has set.
    ''' </summary>
    Private m_IsInitializing As Boolean

End Class
