Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every activation, not only the first, so switching back to this window repeats both
    ''' steps. When the setting for showing it inside the main window is off, nothing happens here.
    ''' The menu mode is set before the page is shown.
    ''' </summary>
    Private Sub AktienKurse_verwalten4_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        ' Any exception from switching the menu or showing the page is swallowed, so activation
        ' goes on without either step and nothing is reported.
        Try

            'HauptMenue activated setzen
            'übergabe an mdi-parent
            If FIMANParameter.GBoo_FensterMDIDarstellung_Kursverwaltung = True Then

                'Menü activated setzen
                Me.SetMode()

                'Tabseite direkt anzeigen
                My.Forms.Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strKursverwaltung, FIMAN.Modul.Kurse, True, pForm, tp)

            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
