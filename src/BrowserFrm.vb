''' <summary>
''' An empty Windows Forms window class that adds nothing to Form.
''' </summary>
Public Class BrowserFrm
   Inherits System.Windows.Forms.Form
End Class
