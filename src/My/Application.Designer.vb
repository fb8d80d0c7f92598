Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The application framework's start: the main window is the default instance of LantaNia,
    ''' which Start_Up and every calculation window use (LantaNia.WindowState, My.Forms.LantaNia).
    ''' </summary>
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.LantaNia.LantaNia
        End Sub
    End Class

End Namespace
