' Declares a Windows Forms window's buttons, text box, labels and check boxes as WithEvents
' fields, so Handles clauses can bind their events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning another control to one of these fields moves any
    ''' Handles-bound handlers to the new control.
    ''' </summary>
    Friend WithEvents BtnPfadauswahlWaehrungsanbieterECB As Button
    Friend WithEvents TxtPfadWaehrungsanbieterECB As TextBox
    Friend WithEvents Label101 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents BtnWaehrungsanbieterECBStandardWaehrungHinten As Button
    Friend WithEvents BtnWaehrungsanbieterECBStandardWaehrungVorne As Button
    Friend WithEvents BtnWaehrungsanbieterECBStandardPfad As Button
    Friend WithEvents BtnWaehrungsanbieterECBStandardPfad1999 As Button
    Friend WithEvents BtnWaehrungsanbieterECBStandardPfad90 As Button
    Friend WithEvents btnUebernehmen As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents btnOK As Button
    ''' <summary>
    ''' These fields stay Nothing until a control is assigned, so reading their properties earlier
    ''' throws NullReferenceException.
    ''' </summary>
    Friend WithEvents ChkAusfuehrlichesProtokoll As CheckBox
    Friend WithEvents ChkMailFehlerKurslisten As CheckBox
    Friend WithEvents ChkMailFehlerECB As CheckBox

End Class
