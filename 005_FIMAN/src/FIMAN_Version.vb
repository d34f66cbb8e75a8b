Imports System.Reflection

Module FIMAN_Version
    '#############################################################################################################################################
    'Programmbezeichnung
    '#############################################################################################################################################

    '-+-+++++++++++++++++++++++++++++++++++++++
    'up to now Matrix des Programms
    ' Sprache   Jahr   Version   Edition   Name
    ' D         06     1         2         FIMAN

    'ab hier die ESE's aufzählen
    ' D         06     1         1         FIMAN_Light
    '           07     9                   FIMFullVersion
    '           08     2                   FIMANPROFESSIONAL

    Public Enum ENUM_PROGRAMM_VERSION
        ''' <summary>
        ''' Members take implicit values 0 to 14 in this order, so FIMAN_STANDARD is also the value
        ''' of an unset variable. Inserting or reordering members shifts every later number.
        ''' </summary>
        FIMAN_STANDARD
        KALKMAN
        PROJEKTMANAGER
        KUNDENDIENSTMANAGER
        HAUSMANAGER
        ADREVAMANAGER
        ARTIKELMANAGER
        BRIEFMANAGER
        FIMAN_LIGHT
        FIMAN_PROFESSIONAL_7
        FIMAN_PROFESSIONAL_2004
        FIMAN_BOERSE_2004
        FIMAN_MONEY_2004
        FIMAN_BOERSE_LIGHT_2005
        FIMAN_PROFESSIONAL_2007
    End Enum
    ''' <summary>
    ''' This is a field, not a Const, so the active edition can be changed at run time. It starts as
    ''' FIMAN_PROFESSIONAL_2007.
    ''' </summary>
    Public GEnu_PROGRAMM_VERSION As ENUM_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2007

    '#############################################################################################################################################
    'Angaben die für jede Version geändert werden MÜSSEN !!!
    '#############################################################################################################################################
    'Copyright und Programmversion für Interneteinträge usw.
    'Die Andgaben sind bei Updates anzupassen.
    '
    Public Const CStr_Version As String = "24.04.22.2061"
    ''' <summary>
    ''' This must stay in step with CStr_Version, whose first three parts are yy.MM.dd. For example,
    ''' 24.04.22 matches 22.04.2024.
    ''' </summary>
    Public Const CStr_VDatum  As String = "22.04.2024"
    '
    Public Const CStr_TIP_FILE As String = "HTML/TIPFIMAN.html"
    '
    Public Const CStr_Copyright_Name     As String = "Beispielfirma Software"
    Public Const CStr_Copyright_Straße   As String = "Musterstraße 1"
    Public Const CStr_Copyright_Ort      As String = "12345 Musterstadt"
    Public Const CStr_Copyright_Homepage As String = "https://www.vendor.example"
    Public Const CStr_Shop_Homepage      As String = "https://www.vendor.example/fimanshop/index.php"
    Public Const CStr_Copyright_EMail    As String = "post@vendor.example"
    Public Const CStr_SupportEmpfaenger  As String = "support@vendor.example"
    ''' <summary>
    ''' This cannot be Const because its value comes from a function call, which runs when the
    ''' module is first initialised.
    ''' </summary>
    Public       CStr_NewsEmpfaenger     As String = Konstanten.NewsEmpfaenger()
    Public Const CStr_Copyright_EMail_Registrierung As String = "Registrierung@vendor.example"
    Public Const CStr_UpdateFileURL                 As String = "https://www.vendor.example/net48/fiman.xml"
    ''' <summary>
    ''' This matches the last path segment of CStr_UpdateFileURL. Change both together.
    ''' </summary>
    Public Const CStr_UpdateFileName                As String = "fiman.xml"

    'alle Programmversionen
    Public Const GCInt_JahrBeginn As Integer = 1990      'zulässige Jahreszahlen des Programms zur Notwendigen Abfrage von DateTypen
    ''' <summary>
    ''' Together with GCInt_JahrBeginn, this bounds the years accepted in date checks, so it must
    ''' stay above the start year.
    ''' </summary>
    Public Const GCInt_JahrEnde   As Integer = 2058
    '
    'FIMANFIB
    Public Const CBoo_Prg_Beta As Boolean = False           'True, damit die Testversion alle (z.Z. noch nicht freigeschaltetes) Menuepunkte freigibt
    Public Const CStr_Prg_BetaText As String = "Die Elster-Schnittstelle ist nun in der Testphase. Die UST-Jahresmeldung ist nun in der Testphase. Die UST-Voranmeldung ist in der Testphase. Ein Online-Banking fehlt und ist noch nicht vorhanden." 'Angaben, welche Funktionen in der Testversion freigegeben sind und zu testen sind
    Public Const CInt_Prg_Edition As Integer = 1
    '                                                           'RECHNUNGEN, FÜR DEN UPDATESERVER UNBEDINGT.
    Public Const CStr_Prg_VersionsAngabe_Datei As String = "FMPro.txt"        'Datei, die auf dem Server gesucht wird, um die letzte Programmversion zu Prüfen.
    '                                                           ' FMAXO.TXT für FIMAN_AXO
    '                                                                           'Standardversion = FMPRO.TXT
    '
    '
    Public Const GCStr_Code_Datei As String = "ZC.COD"                 'Datei, welche die Datenstrukturen über SQL definiert


End Module
