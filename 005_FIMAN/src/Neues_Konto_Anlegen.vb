''' <summary>
''' The plain "new account" form that Neues_Konto_anlegen_aufrufen opens when the assistant is
''' switched off: it is the account assistant Neues_Konto_Ass itself.
''' </summary>
Public Class Neues_Konto_Anlegen
    Inherits Neues_Konto_Ass
End Class
