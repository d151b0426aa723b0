'功能：本机没有阅读权限时，显示申请码并输入图纸发行方给出的授权码
Public Class XlaterBind

End Class
