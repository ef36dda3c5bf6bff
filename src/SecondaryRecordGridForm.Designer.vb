<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SecondaryRecordGridForm
    Inherits System.Windows.Forms.Form

End Class
