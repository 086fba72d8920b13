Public Class frmRec

End Class
