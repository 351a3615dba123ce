<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormIco
    Inherits System.Windows.Forms.Form

End Class
