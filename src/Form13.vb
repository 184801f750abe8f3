Public Class Form13
    Inherits System.Windows.Forms.Form
End Class
