Module SideMenue_Mod

    '_________________________________________ FORM Einfärbung
    Public Enum FormArt
        ''' <summary>
        ''' Standard is 0, the default value of an unset FormArt.
        ''' </summary>
        Standard
        Einstellungen
        Ueberweisung
    End Enum
    '__________________________________ MODULE Namen und Konstante
    Public Enum ModulArten
        Haushaltsbuch
        Aktienverwaltung
        OnlineBanking
        Anlagenverwaltung
        Sonstiges
        Info
        Verwenden
    End Enum
End Module
