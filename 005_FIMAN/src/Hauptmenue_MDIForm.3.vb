Partial Class Hauptmenue_MDIForm
    Inherits System.Windows.Forms.RibbonForm

End Class
