''' <summary>
''' A Windows form that declares no members beyond those inherited from Form.
''' </summary>
Public Class dbrepair
    Inherits System.Windows.Forms.Form
End Class
