Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    '支出
End Class
