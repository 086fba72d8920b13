Partial Class frmRedtxt
    Inherits System.Windows.Forms.Form
End Class
