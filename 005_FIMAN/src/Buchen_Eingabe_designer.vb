Partial Class Buchen_Eingabe
    Inherits System.Windows.Forms.Form

End Class
