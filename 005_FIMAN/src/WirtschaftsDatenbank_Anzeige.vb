''' <summary>
''' Window of the Wirtschaftsdatenbank: an MDI child with its own module tab that holds the
''' instalment page WDBRatenzahlungen. The page calls WirtschaftsDatenbank_SetMode whenever a
''' record is (or is no longer) chosen, so the ribbon offers change and delete only then.
''' </summary>
Public Class WirtschaftsDatenbank_Anzeige
    Inherits Form

    Private tp As New TabPage(SpracheRessource.strWirtschaftsdatenbank)
    Private pForm As Hauptmenue_MDIForm
    Private MBoo_AenderungsModus As Boolean = False
    Friend WithEvents UcRatenzahlungen As New WDBRatenzahlungen With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = SpracheRessource.strWirtschaftsdatenbank
        ClientSize = New Size(900, 600)
        Controls.Add(UcRatenzahlungen)
    End Sub

    Private Sub WirtschaftsDatenbank_Anzeige_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(Me.pForm, Me, Me.tp)
    End Sub

    Private Sub WirtschaftsDatenbank_Anzeige_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        WirtschaftsDatenbank_SetMode(MBoo_AenderungsModus)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(SpracheRessource.strWirtschaftsdatenbank, Modul.EXTRAS_Wirtschaftsdatenbank, True, Me.pForm, Me.tp)
    End Sub

    Private Sub WirtschaftsDatenbank_Anzeige_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UcRatenzahlungen.SpaltenBreite_speichern()
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    ''' <summary>
    ''' Menubandsteuerung: change and delete only while a record is chosen (LBoo_AenderungsModus).
    ''' </summary>
    Public Sub WirtschaftsDatenbank_SetMode(LBoo_AenderungsModus As Boolean)
        MBoo_AenderungsModus = LBoo_AenderungsModus
        Dim insAnsicht As New FIMANAnsicht
        insAnsicht.Titel = SpracheRessource.strWirtschaftsdatenbank
        insAnsicht.TabStart = True
        insAnsicht.GroupModul = True
        insAnsicht.TextExit = SpracheRessource.strModulBeenden
        insAnsicht.GroupEditieren = True
        insAnsicht.GroupEditierenNeu = True
        insAnsicht.GroupEditierenHinzufuegen = True
        insAnsicht.GroupEditierenAendern = LBoo_AenderungsModus
        insAnsicht.GroupEditierenLoeschen = LBoo_AenderungsModus
        insAnsicht.GroupAktualisieren = True
        insAnsicht.Assistent = True
        Hauptmenue_MDIForm.SetMode(insAnsicht)
    End Sub

    Sub Modul_beenden()
        Me.Close()
    End Sub

End Class

Module WirtschaftsDatenbank_Modul

    ''' <summary>
    ''' Opens the Wirtschaftsdatenbank as a maximized MDI child (FIBU_Modul.WirtschaftsDatenbank_aufrufen
    ''' has checked the right before).
    ''' </summary>
    Public Sub WirtschaftsDB_aufrufen(LvFehler As ListView, LBoo_Neuanlage As Boolean)
        Try
            WirtschaftsDatenbank_Anzeige.MdiParent = Hauptmenue_MDIForm
            WirtschaftsDatenbank_Anzeige.WindowState = FormWindowState.Maximized
            WirtschaftsDatenbank_Anzeige.Show()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "WirtschaftsDB_aufrufen", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Module
