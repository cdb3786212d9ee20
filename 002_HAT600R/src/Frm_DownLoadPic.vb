''' <summary>
''' The form FrmMain keeps in Common.warnFrm; nothing shows it.
''' </summary>
Public Class Frm_DownLoadPic
    Inherits System.Windows.Forms.Form
End Class
