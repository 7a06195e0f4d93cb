Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

End Class
