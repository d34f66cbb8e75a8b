Module Datenschutz_Modul
    Public GBoo_Datenschutz_akzeptiert As Boolean
    Public Function Datenschutz_Pruefung() As Boolean
        ' Blocks until the dialog closes; the dialog's buttons set the returned flag.
        GBoo_Datenschutz_akzeptiert = False
        Datenschutz_Anzeigen.ShowDialog()

        Return GBoo_Datenschutz_akzeptiert
    End Function
End Module
