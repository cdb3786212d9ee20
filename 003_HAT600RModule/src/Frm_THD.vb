Imports NorleNix.Common

Partial Public Class Frm_THD
    Inherits System.Windows.Forms.Form

    Private Sub Frm_ModuleInfo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This undoes the flag set on load. FormClosed runs whether the user or code closes the
        ' window, so monitoring is not left on once this form is gone.
        ComCmd.RMonitorConfig = False
    End Sub

    Private Sub Frm_ModuleInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Monitoring is switched on before the timer starts and before the first refresh, so every
        ' refresh, including the immediate one, runs with the flag already set.
        ComCmd.RMonitorConfig = True
        Timer1.Enabled = True
        ' A Windows Forms timer raises its first Tick only after one full interval has passed, so
        ' the handler is called directly to fill the window at once. It gets the form's own sender
        ' and EventArgs, so the tick handler must not assume sender is the timer.
        Timer1_Tick(sender, e)
        ' Load runs before the form is first shown, so the translated text is in place before the
        ' window is drawn. It is applied only here, not on each timer tick.
        Linguister()
    End Sub
End Class
