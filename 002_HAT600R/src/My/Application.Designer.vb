Namespace My
    ''' <summary>
    ''' The start: the compiler's My template gives Sub Main; the main form is FrmMain's default
    ''' instance (Main_Work uses FrmMain.BtnCancel through it).
    ''' </summary>
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.HAT600R.FrmMain
        End Sub
    End Class
End Namespace
