''' <summary>
''' An empty class body: no fields, methods or handlers are declared here.
''' </summary>
Public Class frmHelpContact

End Class
