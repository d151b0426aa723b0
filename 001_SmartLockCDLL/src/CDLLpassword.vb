'功能：输入图纸密码的对话框
Public Class CDLLpassword

End Class
