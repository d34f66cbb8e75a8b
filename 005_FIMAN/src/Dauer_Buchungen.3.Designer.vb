Partial Public Class Dauer_Buchungen
    Inherits System.Windows.Forms.Form
#Region "Vom Windows Form Designer generierter Code"
    Friend WithEvents LbDauerbuchungen As System.Windows.Forms.ListBox

    Friend WithEvents rbDauerbuchungJaehrlich As System.Windows.Forms.RadioButton
    Friend WithEvents rbDauerbuchungHalbjaehrlich As System.Windows.Forms.RadioButton
    Friend WithEvents rbDauerbuchungVierteljaehrlich As System.Windows.Forms.RadioButton
    Friend WithEvents rbDauerbuchung2Monatlich As System.Windows.Forms.RadioButton
    Friend WithEvents rbDauerbuchungMonatlich As System.Windows.Forms.RadioButton
    Friend WithEvents rbDauerbuchung2Woechentlich As System.Windows.Forms.RadioButton
    Friend WithEvents rbDauerbuchungWoechentlich As System.Windows.Forms.RadioButton
    Friend WithEvents rbDauerbuchungTaeglich As System.Windows.Forms.RadioButton
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Modul_UeberweisungPflegen As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents LblSollAusgleichUeberweisung As System.Windows.Forms.Label
    Friend WithEvents LblHabenAusgleichUeberweisung As System.Windows.Forms.Label
    Friend WithEvents LblHabenErstellungUeberweisung As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents LbUeberweisungen As System.Windows.Forms.ListBox
    Friend WithEvents DTPTerminUeberweisung As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtBLZUeberweisung As System.Windows.Forms.TextBox
    Friend WithEvents cboVerfahren As System.Windows.Forms.ComboBox
    Friend WithEvents cboWaehrungUeberweisungPflegen As System.Windows.Forms.ComboBox
    Friend WithEvents CboKreditinstitut As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents cboKontoAuftraggeber As System.Windows.Forms.ComboBox
    Friend WithEvents txtVerwendungszweck2 As System.Windows.Forms.TextBox
    Friend WithEvents txtVerwendungszweck1 As System.Windows.Forms.TextBox
    Friend WithEvents roCommand2 As System.Windows.Forms.Button
    Friend WithEvents btnEmpfaengerUeberweisung As System.Windows.Forms.Button
    Friend WithEvents txtBetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtKreditinstitut As System.Windows.Forms.TextBox
    Friend WithEvents txtBLZ As System.Windows.Forms.TextBox
    Friend WithEvents txtKontoNrEmpfaenger As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpfaengerName As System.Windows.Forms.TextBox
    Friend WithEvents Option75 As System.Windows.Forms.RadioButton
    Friend WithEvents Option74 As System.Windows.Forms.RadioButton
    Friend WithEvents Option73 As System.Windows.Forms.RadioButton
    Friend WithEvents Option72 As System.Windows.Forms.RadioButton
    Friend WithEvents Option71 As System.Windows.Forms.RadioButton
    Friend WithEvents Option70 As System.Windows.Forms.RadioButton
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents LStrBeleg As System.Windows.Forms.TextBox
    Friend WithEvents SSPanel7 As System.Windows.Forms.Label
    Friend WithEvents sevCheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents sevCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents cboKontoHaben_Erstellung As System.Windows.Forms.ComboBox
    Friend WithEvents cboKontoSoll_Erstellung As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtEmpfaengerIBAN As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
#End Region

End Class
