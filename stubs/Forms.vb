' Stand-in for the application framework's form and button: plain Windows Forms ones.
Namespace MicroFour.StrataFrame.UI.Windows.Forms
    Public Class StandardForm
        Inherits Global.System.Windows.Forms.Form
    End Class

    Public Class Button
        Inherits Global.System.Windows.Forms.Button
        Public Property ParentContainer As Global.System.Windows.Forms.Control
    End Class
End Namespace
