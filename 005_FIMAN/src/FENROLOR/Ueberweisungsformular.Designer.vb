Imports FIMAN
Namespace Global.FENROLOR
Partial Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanVerbindungAufbauen As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents txtTAN As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtCustomerID As TextBox
    Friend WithEvents txtBankCode As TextBox
    Friend WithEvents txtUserID As TextBox
    Friend WithEvents CbKontonummer As ComboBox
    Friend WithEvents CbBankverbindung As ComboBox
    Friend WithEvents Labellalal As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Image12 As PictureBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents PanUebersicht As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label1b As Label
    Friend WithEvents PanUeberweisung As Panel
    Friend WithEvents FensterAusgabe1 As Panel
    Friend WithEvents Label2a As Label
    Friend WithEvents Picture2 As Panel
    Friend WithEvents txtEmpfaengerKreditInstitut As TextBox
    Friend WithEvents txtEmpfaengerBLZ As TextBox
    Friend WithEvents txtEmpfaengerKontoNr As TextBox
    Friend WithEvents txtEmpfaenger As TextBox
    Friend WithEvents txtBLZAuftraggeber As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents DTPTerminDatum As DateTimePicker
    Friend WithEvents cboVerfahren As ComboBox
    Friend WithEvents cboKreditinstitutAuftraggeber As ComboBox
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Währung As ComboBox
    Friend WithEvents txtBetrag As TextBox
    Friend WithEvents befehl8 As Button
    Friend WithEvents btnKontoHaben As Button
    Friend WithEvents CboKontoHaben_Erstellung As ComboBox
    Friend WithEvents CboKontoSoll_Erstellung As ComboBox
    Friend WithEvents chkTransaktionDurchfuehren As CheckBox
    Friend WithEvents cboKontoAuftraggeber As ComboBox
    Friend WithEvents txtVerw4 As TextBox
    Friend WithEvents txtVerw2 As TextBox
    Friend WithEvents txtVerw3 As TextBox
    Friend WithEvents txtVerw1 As TextBox
    Friend WithEvents Command2 As Button
    Friend WithEvents chkBuchungBeiUeberweisungDurchfuehren As CheckBox
End Class
End Namespace
