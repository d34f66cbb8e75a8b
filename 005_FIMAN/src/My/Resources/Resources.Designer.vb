Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von Bildern (Resources.resx).
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("FIMAN.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _16abbrechen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16abbrechen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16abschluss() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16abschluss", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Administrator() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Administrator", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16aendern() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16aendern", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16afa() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16afa", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16BreakPoints() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16BreakPoints", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16buchen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16buchen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16budget() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16budget", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16car5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16car5", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16cascade() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16cascade", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16charts1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16charts1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Code() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Code", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16columns() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16columns", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16DATA1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16DATA1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16date() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16date", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Dauerbuchen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Dauerbuchen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16dbgrid() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16dbgrid", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16depot() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16depot", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16detlicon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16detlicon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16drucken() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16drucken", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16exit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16exit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16fave() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16fave", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16fave1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16fave1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16find_dc2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16find_dc2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16geldsack() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16geldsack", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16grafik() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16grafik", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Haus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Haus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16help", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16hilfe() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16hilfe", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16hilfe3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16hilfe3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16hinzufuegen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16hinzufuegen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16info() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16info", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Inmediate() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Inmediate", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16journal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16journal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16karrow_down() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16karrow_down", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16karrow_forward() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16karrow_forward", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16karrow_up() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16karrow_up", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16kontenpl() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16kontenpl", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16links() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16links", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16listicon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16listicon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16loeschen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16loeschen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16maxwin() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16maxwin", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16monatsab() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16monatsab", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16nadeln() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16nadeln", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16neu2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16neu2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16new() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16new", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16online() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16online", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16opd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16opd", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16open() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16open", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16OpenFile() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16OpenFile", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16opk() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16opk", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16optionen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16optionen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16pen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16pen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16person() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16person", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Person2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Person2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16person3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16person3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16rechner() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16rechner", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16refresh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Replace() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Replace", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16saldenli() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16saldenli", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Save", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16server16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16server16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16service() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16service", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16suchen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16suchen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16SvrWorld() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16SvrWorld", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Undo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Undo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Vergleich() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Vergleich", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16vermoege() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16vermoege", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16Vorbuchen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16Vorbuchen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16web_link() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16web_link", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16websrch() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16websrch", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Assistent_CoverHoch() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Assistent_CoverHoch", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AssistentBild() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AssistentBild", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bitte_wa() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bitte_wa", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnAbbrechen32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnAbbrechen32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnAbbrechen48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnAbbrechen48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnAdministrator48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnAdministrator48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnAendern48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnAendern48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnAlle48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnAlle48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnArchiv32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnArchiv32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnArchiv48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnArchiv48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnAssistent48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnAssistent48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnBank() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnBank", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnChart() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnChart", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnDatenbank() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnDatenbank", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnDauerbuchen48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnDauerbuchen48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnDrucken32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnDrucken32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnDrucken48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnDrucken48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnDVDBox() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnDVDBox", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnEditieren32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnEditieren32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnEinkommenssteuer32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnEinkommenssteuer32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnEinkommenssteuer321() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnEinkommenssteuer321", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnEinkommenssteuer48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnEinkommenssteuer48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnEinstellungen32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnEinstellungen32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnEinstellungen48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnEinstellungen48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnEinstellungen481() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnEinstellungen481", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnFensterKleiner() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnFensterKleiner", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnFensterSchliessen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnFensterSchliessen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnHaus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnHaus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnHilfe32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnHilfe32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnHilfe48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnHilfe48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnHinzufuegen48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnHinzufuegen48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnInternet() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnInternet", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnKalender32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnKalender32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnKalender48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnKalender48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnKI36() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnKI36", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnKI361() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnKI361", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnKursfavoriten48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnKursfavoriten48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnLager() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnLager", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnLKW() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnLKW", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnLoeschen32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnLoeschen32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnLoeschen321() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnLoeschen321", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnLoeschen481() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnLoeschen481", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnMail48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnMail48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnNeu48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnNeu48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnNummerierung48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnNummerierung48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnPersonAdd48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnPersonAdd48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnRefresh32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnRefresh32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnRefresh48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnRefresh48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnRefresh481() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnRefresh481", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnRSS32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnRSS32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnRSS48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnRSS48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnScriptEditor32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnScriptEditor32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnScriptEditor64() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnScriptEditor64", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnSecurity32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnSecurity32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnSecurity48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnSecurity48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnServer48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnServer48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnSpeichern32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnSpeichern32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnStammdaten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnStammdaten", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnSteuern32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnSteuern32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnSteuern48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnSteuern48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnTaschenrechner32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnTaschenrechner32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnTaschenrechner48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnTaschenrechner48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnUeberweisung() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnUeberweisung", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnUeberweisung48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnUeberweisung48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnUndo32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnUndo32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnUndo48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnUndo48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnVisitenkarte32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnVisitenkarte32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnVisitenkarte48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnVisitenkarte48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnVorbuchen48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnVorbuchen48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnWirtschaftsdatenbank() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnWirtschaftsdatenbank", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnWord() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnWord", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnZurueck32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnZurueck32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnZurueck48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnZurueck48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FIMAN_Logo_2011() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FIMAN_Logo_2011", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fotoAnlagen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fotoAnlagen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fotoBanking() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fotoBanking", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fotoBoerse() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fotoBoerse", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fotoHaushaltsbuch() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fotoHaushaltsbuch", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grBuch() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grBuch", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grBuchen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grBuchen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grGrafik1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grGrafik1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grGrafik2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grGrafik2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grHilfe() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grHilfe", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grHilfe1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grHilfe1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grJournal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grJournal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grKasse() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grKasse", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grKontenplan() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grKontenplan", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grKurse() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grKurse", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grKursFavoriten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grKursFavoriten", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grPersonen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grPersonen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grSaldenliste() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grSaldenliste", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grSchild1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grSchild1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grSchild2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grSchild2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grSchreiben() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grSchreiben", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grTastatur() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grTastatur", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grVista_Benutzer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grVista_Benutzer", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grVista_Film() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grVista_Film", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_abbrec() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_abbrec", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_Assistent32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_Assistent32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_Assistent48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_Assistent48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_berech() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_berech", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_boers5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_boers5", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_buchen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_buchen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_datenb1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_datenb1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_Deutschland() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_Deutschland", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_DruckenHochformat48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_DruckenHochformat48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_DruckenQuerformat48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_DruckenQuerformat48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property I_ELSTER() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("I_ELSTER", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_England() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_England", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property I_Info2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("I_Info2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_Internet32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_Internet32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_Internet48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_Internet48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_knopf2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_knopf2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_load() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_load", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_nadel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_nadel", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property I_OK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("I_OK", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property I_PARAME() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("I_PARAME", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_satelit1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_satelit1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_update2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_update2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_Update32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_Update32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_Update48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_Update48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_welt1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_welt1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_Wirtschaft48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("i_Wirtschaft48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iaAnalysis() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iaAnalysis", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iaBank() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iaBank", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iaCalendar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iaCalendar", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iaCatalog() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iaCatalog", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iaOrdering() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iaOrdering", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iaSchedule() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iaSchedule", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LeftBackButtonEnabled() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LeftBackButtonEnabled", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Loader_Warten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Loader_Warten", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LogoMetro2012() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LogoMetro2012", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property micro_off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("micro_off", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property micro_on2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("micro_on2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pfeil_rechts() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pfeil_rechts", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save256() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Save256", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Uhr3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Uhr3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_AAb() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_AAb", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_AAuf() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_AAuf", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Abbrechen4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Abbrechen4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Anlegen2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Anlegen2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_ARedo1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_ARedo1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Diskette() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Diskette", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Einstellungen_Zahnrad() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Einstellungen_Zahnrad", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Hilfe() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Hilfe", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_hoch() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_hoch", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_hoch_runter() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_hoch_runter", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_links() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_links", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Oeffnen2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Oeffnen2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Off", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Personen1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Personen1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Plus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Plus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_rechts() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_rechts", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_runter() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_runter", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Schild1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Schild1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Schild2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Schild2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Server() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Server", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Suchen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Suchen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vista_Telefon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vista_Telefon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property weltkarte() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("weltkarte", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wikipedia_icon32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wikipedia_icon32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wikipedia_icon48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wikipedia_icon48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property windows_systemsteuerung_homebanking_kontakte_ddbac() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("windows_systemsteuerung_homebanking_kontakte_ddbac", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
