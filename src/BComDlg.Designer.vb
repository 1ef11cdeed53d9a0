<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BComDlg
    Inherits System.Windows.Forms.Form
End Class
