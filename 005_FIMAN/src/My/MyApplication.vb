Imports System.Deployment.Application
Imports System.Security.Permissions
Imports System.ServiceModel
Imports System.Speech.Synthesis
Imports Microsoft

Namespace My
Partial Class MyApplication

    ''' <summary>
    ''' Each later step has its own Try so that one failure is reported and startup goes on. Errors
    ''' outside those blocks go to the outer handler.
    ''' </summary>
    Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup

        Try
            Try

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_VisualStyles", ex, ex.Message, True, True, False)
            End Try


            ' Habe den Wert in den App-Einstellungen hinterlegt

            FIMANMandant.GMandant = Konstante.ProgrammName(FIMANMandant.GMandant)

            ' Jede Boot_Suche braucht eine Starupboot abfrage auf dem Programm und Config Pfad
            HelperModul.Boot_Suche()

            ' Neither this call nor the next has its own Try. An exception here skips every later
            ' step.
            HelperModul.SplashScreen_anzeigen()

            FIBU_Global.Main_Grundwerte_Festlegung_Programm()

            Try
                FIMANFarben.XPFarbe_laden()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_XPFarbe", ex, ex.Message,True, True, False)
            End Try


            Try
                Lizenz_Modul.Lizenz_Laden()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_LizenzLaden", ex, ex.Message,True, True, False)
            End Try


            Try
                ' Using the default instance of Hauptmenue_MDIForm creates that form here, before
                ' it becomes the main form.
                Helper.Pfade_Setzen(Hauptmenue_MDIForm.NotifyIcon1)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_PfadeSetzen", ex, ex.Message,True, True, False)
            End Try

            Try
                FIMANParameter.Parameter_laden_Standard(Hauptmenue_MDIForm.NotifyIcon1)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_ParameterLadenStandard", ex, ex.Message,True, True, False)
            End Try


            Try
                OP_Modul.Mahntext_Grundeinstellung()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_Mahntext", ex, ex.Message,True, True, False)
            End Try


            Try
                HelperModul.Monate_festlegen()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_MonateFestlegen", ex, ex.Message,True, True, False)
            End Try


            Try
                DatumCheckMod.DatumsFormat_Check()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_DatumsFormatCheck", ex, ex.Message,True, True, False)
            End Try


            Try
                HelperModul.File_Endungen_festlegen()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_FileEndungen", ex, ex.Message,True, True, False)
            End Try


            Try
                Zugriffe_Modul.User_Grundanlage()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_UserGrundanlage", ex, ex.Message,True, True, False)
            End Try

            Try
                FIMANParameter.Parameter_Laden(False, Konstante.BootPfad(), Hauptmenue_MDIForm.NotifyIcon1)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_ParameterLaden", ex, ex.Message,True, True, False)
            End Try

            Try
                FIMANMandant.Mandantenliste_laden()
            Catch ex As Exception
                ' This is the only step that shows a message box besides the normal error report.
                MessageBox.Show("Mandanten laden:" & ex.Message)
                Fehler.Anzeige("ERROR", "STARTUP_ParaMandantenLaden", ex, ex.Message,True, True, False)
            End Try
            ' Both loads share one Try. If the provider load throws, the proxy parameters are not
            ' loaded.
            Try
                Internet_Modul.Parameter_FIMAN_Anbieter_laden()
                Internet_Modul.Parameter_Proxy_laden()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_ParameterProxyLaden", ex, ex.Message,True, True, False)
            End Try


            Try
                Internet_Modul.Optionen_Aktivierung_laden()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_AktivierungLaden", ex, ex.Message,True, True, False)
            End Try

            Try
                FIMANParameter.Menue_Anzeige_Option_Parameter_laden(Hauptmenue_MDIForm.NotifyIcon1)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "STARTUP_MenueAnzeigeOptionen", ex, ex.Message,True, True, False)
            End Try

        Catch ex As Exception
            ' Reached only from code without its own Try. Everything after the failing line is
            ' then left undone.
            Fehler.Anzeige("ERROR", "STARTUP", ex, ex.Message,True, True, False)
        End Try

    End Sub

    Private Sub MyApplication_NetworkAvailabilityChanged(sender As Object, e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged
        ' Set only when availability changes. Until then the flag keeps whatever value it had at
        ' startup.
        FIMANParameter.GBoo_Netzwerk_vorhanden = e.IsNetworkAvailable
    End Sub


    ''' <summary>
    ''' Never raised, because IsSingleInstance is False and each start runs as its own instance.
    ''' </summary>
    Private Sub MyApplication_StartupNextInstance(sender As Object, e As ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance

    End Sub

    Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
    End Sub

End Class
End Namespace
