Public Class frmRedtxt

End Class
