Public Class frmEnd

End Class
