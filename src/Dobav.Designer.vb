Partial Class Dobav
    Inherits System.Windows.Forms.Form
End Class
