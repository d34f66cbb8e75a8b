Imports FIMANHelper.Helper.Funktionen
Imports ObteNix
Imports System.Windows.Forms
Imports System.Threading
Imports FIMANKonstante.Konstanten
Imports FIMANFassade
Imports System.Data.OleDb
Imports HBCINet.Net2003
Imports UserControls
Imports FIMANHelper
Partial Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkZeitraum As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlleKonten As System.Windows.Forms.CheckBox
    Friend WithEvents lblZeitraumVon As System.Windows.Forms.Label
    Friend WithEvents lblZeitraumBis As System.Windows.Forms.Label
    Friend WithEvents lblNeueUmsaetze As System.Windows.Forms.Label
    Friend WithEvents lblKontoauszugDienste As System.Windows.Forms.Label
    Private WithEvents timerState As System.Windows.Forms.Timer
    Friend WithEvents FensterAusgabe2 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents TimerUpdate_Darstellung As System.Windows.Forms.Timer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnService As System.Windows.Forms.Button
    Friend WithEvents btnEndDialog As System.Windows.Forms.Button
    Friend WithEvents btnOnlineAktualisieren As System.Windows.Forms.Button
    Friend WithEvents btnBeginDialog As System.Windows.Forms.Button
    Friend WithEvents btnNeuerKontakt As System.Windows.Forms.Button
    Friend WithEvents btnDiensteHBCIMonitor As System.Windows.Forms.Button
    Friend WithEvents btnDiensteDruckereinrichtung As System.Windows.Forms.Button
    Friend WithEvents btnDiensteDrucken As System.Windows.Forms.Button
    Friend WithEvents btnDiensteDatenbank As System.Windows.Forms.Button
    Friend WithEvents btnDiensteNeuerKontakt As System.Windows.Forms.Button
    Friend WithEvents btnDiensteVerwaltung As System.Windows.Forms.Button
    Friend WithEvents btnDiensteBankkontenVerwalten As System.Windows.Forms.Button
    Friend WithEvents PanAssistent As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblTitelBankverbindungAufbauen As System.Windows.Forms.Label
    Friend WithEvents lblTitelDrucken As System.Windows.Forms.Label
    Friend WithEvents lblTitelDepotauszug As System.Windows.Forms.Label
    Friend WithEvents lblTitelKontoEinrichten As System.Windows.Forms.Label
    Friend WithEvents lblTitelKontoauszug As System.Windows.Forms.Label
    Friend WithEvents lblTitelLetzterKontoauszug As System.Windows.Forms.Label
    Friend WithEvents lblTitelDatenbank As System.Windows.Forms.Label
    Friend WithEvents lblTitelUebersichtstabelle As System.Windows.Forms.Label
    Friend WithEvents lblTitelOnlineUeberweisungen As System.Windows.Forms.Label
    Friend WithEvents lblTitelDauerauftrag As System.Windows.Forms.Label
    Friend WithEvents lblTitelOnline As System.Windows.Forms.Label
    Friend WithEvents lblTitelDTA2 As System.Windows.Forms.Label
    Friend WithEvents lblTitelDTA As System.Windows.Forms.Label
    Friend WithEvents lblTitelServiceDienste As System.Windows.Forms.Label
    Friend WithEvents lblTitelUeberweisungen As System.Windows.Forms.Label

    Private WithEvents lblBIC As System.Windows.Forms.Label
    Private WithEvents txtBIC As System.Windows.Forms.TextBox
    Private WithEvents lblIBAN As System.Windows.Forms.Label
    Private WithEvents txtIBAN As System.Windows.Forms.TextBox
    Private WithEvents lblSepa As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboEmpfaengerZielland As System.Windows.Forms.ComboBox
    Friend WithEvents txtEmpfaengerIBAN As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtEmpfaengerBIC As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkSEPA As System.Windows.Forms.CheckBox
    Friend WithEvents cboAuftraggeber_IBAN As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboAuftraggeber_BIC As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ' Captions of the boxes on Kontoauszug, letzter Auszug and Depotauszug
    Friend WithEvents lblSummeHaben As System.Windows.Forms.Label
    Friend WithEvents lblKontoauszugText As System.Windows.Forms.Label
    Friend WithEvents lblDepotauszugText As System.Windows.Forms.Label
    Friend WithEvents lblKontoauszugBank As System.Windows.Forms.Label
    Friend WithEvents lblKontoauszugKontonummer As System.Windows.Forms.Label
    Friend WithEvents lblKontoauszugZeitraum As System.Windows.Forms.Label
    Friend WithEvents lblKontoauszugKonto As System.Windows.Forms.Label
    Friend WithEvents lblLetzterAuszugBank As System.Windows.Forms.Label
    Friend WithEvents lblLetzterAuszugKontonummer As System.Windows.Forms.Label
    Friend WithEvents lblLetzterAuszugDatum As System.Windows.Forms.Label
    Friend WithEvents lblDepotauszugBank As System.Windows.Forms.Label
    Friend WithEvents lblDepotauszugDatum As System.Windows.Forms.Label
End Class
