Partial Class frmRec
    Inherits System.Windows.Forms.Form
End Class
