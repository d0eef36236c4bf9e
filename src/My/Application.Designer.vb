Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ' For Mono: with GDI text rendering it sizes the bordered AutoSize labels too small and
        ' draws no text in them; GDI+ rendering, Mono's own default, shows their captions.
        Protected Shared Shadows ReadOnly Property UseCompatibleTextRendering As Boolean = True

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Code_Rechner.CodeRechner
        End Sub
    End Class
End Namespace
