''' <summary>
''' 液晶图片(132×64,黑色为点亮):编辑前放入要编辑的图片(Nothing 为空白),Frm_EditPic 确定后放回编辑结果。
''' </summary>
Public Class PicDefine
    Public Shared selectPic As Bitmap
End Class
