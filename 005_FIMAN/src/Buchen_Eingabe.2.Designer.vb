Partial Class Buchen_Eingabe
    Inherits System.Windows.Forms.Form
#Region "Vom Windows Form-Designer generierter Code"
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBuchungsart3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBuchungsart2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBuchungsart1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBuchungsart0 As System.Windows.Forms.RadioButton
    Friend WithEvents btnNummer As System.Windows.Forms.Button
    Friend WithEvents btnHabenkonto As System.Windows.Forms.Button
    Friend WithEvents btnSollkonto As System.Windows.Forms.Button
    Friend WithEvents CboKontoHabenErstellung As System.Windows.Forms.ComboBox
    Friend WithEvents CboKontoSollErstellung As System.Windows.Forms.ComboBox
    Friend WithEvents txtBeleg As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents List5 As System.Windows.Forms.ListBox

    Friend WithEvents txtText3 As System.Windows.Forms.TextBox
    Friend WithEvents txtText2 As System.Windows.Forms.TextBox
    Friend WithEvents txtText1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblKontoBeschreibungHaben As System.Windows.Forms.Label
    Friend WithEvents LblKontoBeschreibungSoll As System.Windows.Forms.Label
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDBZusatzText3_1 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragHaben1 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoHaben1 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragSoll1 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoSoll1 As System.Windows.Forms.Label
    Friend WithEvents lblDBDatum As System.Windows.Forms.Label
    Friend WithEvents lblDBBeleg As System.Windows.Forms.Label
    Friend WithEvents lblDBZusatzText3_4 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragHaben4 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoHaben4 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragSoll4 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoSoll4 As System.Windows.Forms.Label
    Friend WithEvents lblDBZusatzText3_3 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragHaben3 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoHaben3 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragSoll3 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoSoll3 As System.Windows.Forms.Label
    Friend WithEvents lblDBZusatzText3_2 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragHaben2 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoHaben2 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragSoll2 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoSoll2 As System.Windows.Forms.Label
    Friend WithEvents dtpEinzelbuchungen As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbKontoSoll2 As System.Windows.Forms.ComboBox
#End Region
End Class
