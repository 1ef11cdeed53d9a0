Public Class BComDlg
    Public bret As Boolean
End Class
