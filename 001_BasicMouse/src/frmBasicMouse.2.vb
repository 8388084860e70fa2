Partial Public Class frmBasicMouse
    Inherits System.Windows.Forms.Form

End Class
