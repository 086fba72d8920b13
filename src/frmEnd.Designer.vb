Partial Class frmEnd
    Inherits System.Windows.Forms.Form
End Class
