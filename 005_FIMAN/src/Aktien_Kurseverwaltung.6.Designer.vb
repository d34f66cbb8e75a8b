Partial Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtKGVDividendeJahr As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtKGVInfos As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txtKGVUmsatzwachstum As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtKGVMarktkapital As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtKGVUmsatz As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents btnHomepage As System.Windows.Forms.Button
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents cboWaehrung As System.Windows.Forms.ComboBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents webBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label80 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents Label82 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents LblKursAktuellWaehrung As Label
    Friend WithEvents pan52Wochen As Panel
    Friend WithEvents panHochTiefWerte As Panel
    Friend WithEvents PanSchnellNews As Panel
    Friend WithEvents panSchnellChart As Panel
    Friend WithEvents cboWaehrungHK As ComboBox
    Friend WithEvents BtnStop As Button
    Friend WithEvents BtnShowBrowser As Button
    Friend WithEvents BtnInternetConsorsbank As Button
    Friend WithEvents LvKursliste As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
End Class
