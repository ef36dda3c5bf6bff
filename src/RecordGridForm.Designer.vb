<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordGridForm
    Inherits System.Windows.Forms.Form
End Class
