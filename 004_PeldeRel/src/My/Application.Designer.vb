Option Strict On
Option Explicit On

Namespace My

    ' The application framework starts the program on FrmInfo, the tray form: its SetVisibleCore does
    ' the one-time start.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PeldeRel.FrmInfo
        End Sub

        ' Mono's Windows Forms fires a Timer only once the main form of the message loop has
        ' loaded, and the tray form is never shown, so its listener timer would never tick. The
        ' form is therefore started here and the loop runs on a context of its own, which ends
        ' when the form closes (as the main form's loop would).
        Protected Overrides Sub OnRun()
            If Me.MainForm Is Nothing Then Me.OnCreateMainForm()
            Dim Contesto As New Global.System.Windows.Forms.ApplicationContext()
            Dim Chiuso As Boolean = False
            AddHandler Me.MainForm.FormClosed, Sub()
                                                   Chiuso = True
                                                   Contesto.ExitThread()
                                               End Sub
            Me.MainForm.Visible = True
            If Not Chiuso Then Global.System.Windows.Forms.Application.Run(Contesto)
        End Sub
    End Class
End Namespace
