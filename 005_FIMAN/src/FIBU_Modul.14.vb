Option Strict Off
Option Explicit On
Partial Module FIBU_Modul

#Region "Typendefinitionen"
    Public Structure TYPE_DEF_MONATSSUMMEN
        Dim KONTENNAMEN As String
        Dim SUMME_SOLL As Double
        Dim SUMME_HABEN As Double
        Dim SALDO_SOLL As Double
        Dim SALDO_HABEN As Double
        Dim DATUM As String
    End Structure

    Public Structure TYPE_DEF_SALDENLISTE_NEU
        Dim SUMME_HABEN As Double
        Dim SUMME_SOLL As Double
        Dim SALDO_SOLL As Double  'bisherige ergebnisse
        Dim SALDO_HABEN As Double
    End Structure

    Public Structure TYPE_DEF_TAGESWERTE
        Dim SOLL As Double
        Dim HABEN As Double
        Dim SUMME As Double
        Dim DATUM1 As Double
        Dim DATUM2 As Date
        Dim Waehrung As String
    End Structure

    ''' <summary>
    ''' Amounts and account numbers are kept as text. Each account field has the same 15 characters
    ''' as TYPE_DEF_KONTO.NUMMER, and a formatted amount longer than 15 characters is cut off when
    ''' written.
    ''' </summary>
    Public Structure TYPE_DEF_LAST
        <VBFixedString(9)> Dim BELEG As String
        <VBFixedString(15)> Dim SOLL As String
        <VBFixedString(15)> Dim HABEN As String
        <VBFixedString(15)> Dim BETRAG As String
        <VBFixedString(40)> Dim TEXT As String
        <VBFixedString(5)> Dim DATUM As String
    End Structure

    ''' <summary>
    ''' Account ledger line. A split booking keeps up to four debit accounts SOLL1 to SOLL4 and four
    ''' credit accounts Haben1 to Haben4, each paired with the betrag_soll or betrag_haben field of
    ''' the same number.
    ''' </summary>
    Public Structure TYPE_DEF_KONTENZEILEN
        <VBFixedString(5)> Dim ART As String
        Dim JOURNAL As Double
        <VBFixedString(9)> Dim beleg As String
        <VBFixedString(5)> Dim datum As String
        <VBFixedString(15)> Dim GEGENKONTO As String
        Dim BETRAGS As Double
        Dim BETRAGH As Double
        <VBFixedString(40)> Dim Text1 As String
        <VBFixedString(40)> Dim Text2 As String
        <VBFixedString(40)> Dim Text3 As String
        ''' <summary>
        ''' These are Boolean here but Integer in TYPE_DEF_JOURNALZEILEKONTO_ALT2. FilePut writes a
        ''' Boolean in 2 bytes and an Integer in 4, so the two layouts cannot be copied byte for
        ''' byte and must be converted field by field.
        ''' </summary>
        Dim SPLITTING As Boolean
        Dim KONTROLLE As Boolean
        Dim INDEX1 As Short
        Dim INDEX2 As Short
        Dim INDEX3 As Short
        Dim INDEX4 As Short
        Dim INDEX5 As Short
        <VBFixedString(15)> Dim SOLL1 As String
        <VBFixedString(15)> Dim SOLL2 As String
        <VBFixedString(15)> Dim SOLL3 As String
        <VBFixedString(15)> Dim SOLL4 As String
        <VBFixedString(15)> Dim Haben1 As String
        <VBFixedString(15)> Dim Haben2 As String
        <VBFixedString(15)> Dim Haben3 As String
        <VBFixedString(15)> Dim Haben4 As String
        Dim betrag_soll1 As Double
        Dim betrag_soll2 As Double
        Dim betrag_soll3 As Double
        Dim betrag_soll4 As Double
        Dim betrag_haben1 As Double
        Dim betrag_haben2 As Double
        Dim betrag_haben3 As Double
        Dim betrag_haben4 As Double
        ''' <summary>
        ''' Three characters, the length of a currency code such as EUR.
        ''' </summary>
        <VBFixedString(3)> Dim Waehrung As String
    End Structure

    Public Structure TYPE_DEF_JOURNALZEILEKONTO_ALT
        Dim SOLLNR As Double
        Dim HABENNR As Double
        <VBFixedString(9)> Dim beleg As String
        <VBFixedString(5)> Dim datum As String
        <VBFixedString(5)> Dim soll As String
        <VBFixedString(5)> Dim haben As String
        Dim BETRAG As Double
        <VBFixedString(40)> Dim Text1 As String
        <VBFixedString(40)> Dim Text2 As String
        <VBFixedString(40)> Dim Text3 As String
    End Structure

    ''' <summary>
    ''' Same split fields as TYPE_DEF_KONTENZEILEN, but account references are only 5 characters and
    ''' the indices are Single and Double. A 15-character account number cannot be stored here
    ''' without being cut off.
    ''' </summary>
    Public Structure TYPE_DEF_JOURNALZEILEKONTO_ALT2
        Dim SOLLNR As Double
        Dim HABENNR As Double  'Doppelte Kontenzuordnung
        <VBFixedString(9)> Dim beleg As String
        <VBFixedString(5)> Dim datum As String
        <VBFixedString(5)> Dim soll As String
        <VBFixedString(5)> Dim haben As String
        Dim BETRAG As Double
        <VBFixedString(40)> Dim Text1 As String
        <VBFixedString(40)> Dim Text2 As String
        <VBFixedString(40)> Dim Text3 As String
        Dim SPLITTING As Integer
        Dim KONTROLLE As Integer
        Dim index1 As Single
        Dim index2 As Single
        Dim INDEX3 As Double
        Dim INDEX4 As Double
        Dim index5 As Single
        <VBFixedString(5)> Dim SOLL1 As String
        <VBFixedString(5)> Dim SOLL2 As String
        <VBFixedString(5)> Dim SOLL3 As String
        <VBFixedString(5)> Dim SOLL4 As String
        <VBFixedString(5)> Dim Haben1 As String
        <VBFixedString(5)> Dim Haben2 As String
        <VBFixedString(5)> Dim Haben3 As String
        <VBFixedString(5)> Dim Haben4 As String
        Dim betrag_soll1 As Double
        Dim betrag_soll2 As Double
        Dim betrag_soll3 As Double
        Dim betrag_soll4 As Double
        Dim betrag_haben1 As Double
        Dim betrag_haben2 As Double
        Dim betrag_haben3 As Double
        Dim betrag_haben4 As Double
    End Structure

    Public Structure TYPE_DEF_KONTENZEILEN_ALT
        <VBFixedString(5)> Dim ART As String
        Dim JOURNAL As Double
        <VBFixedString(9)> Dim beleg As String
        <VBFixedString(5)> Dim datum As String
        ''' <summary>
        ''' GEGENKONTO has no fixed length here, unlike the 15 characters in TYPE_DEF_KONTENZEILEN,
        ''' so the record size depends on its content.
        ''' </summary>
        Dim GEGENKONTO As String
        Dim BETRAGS As Double
        Dim BETRAGH As Double
        <VBFixedString(40)> Dim Text1 As String
        <VBFixedString(40)> Dim Text2 As String
        <VBFixedString(40)> Dim Text3 As String
    End Structure

    ''' <summary>
    ''' Current chart-of-accounts record. Field order, types and VBFixedString lengths fix the byte
    ''' layout that FileGet and FilePut use, so changing any of them makes existing account files
    ''' unreadable; a new layout needs its own type and a conversion.
    ''' </summary>
    Public Structure TYPE_DEF_KONTO
        ''' <summary>
        ''' Fixed strings are padded with spaces when written and cut off when longer, so values
        ''' read back need Trim before they are compared with typed-in account numbers.
        ''' </summary>
        <VBFixedString(15)> Dim NUMMER As String
        <VBFixedString(15)> Dim KURZZEICHEN As String
        <VBFixedString(40)> Dim NAMEN1 As String
        <VBFixedString(40)> Dim NAMEN2 As String
        <VBFixedString(40)> Dim NAMEN3 As String
        <VBFixedString(40)> Dim NAMEN4 As String
        <VBFixedString(40)> Dim NAMEN5 As String
        <VBFixedString(40)> Dim NAMEN6 As String
        <VBFixedString(15)> Dim UNTERKONTO As String
        <VBFixedString(8)> Dim ANLEGEN As String
        Dim KLASSE As Short   '0;1;2;3;4;5;6;7;8;9
        Dim KONTO_BELEGT As Short '14.01.2010 aus Kompatibilitätsgr?nden neuer Bezeichner                           'Konto ist bereits benutzt (drucken/?ndern)
        Dim KONTENART_GLIEDERUNG_EINFACH As Short  '0 = Keine Kontenart;1 = Aktiv;2 = Passiv;3 = Ertrag;4 = Aufwand;5 = Summenkonto
        Dim STEUERKENNUNG As Boolean      '0 = keine Steuerpflicht; 0 = Vorsteuerpflicht;1 = Umsatzsteuerpflicht
        Dim KONTENART_GLIEDERUNG_KOMPLEX As Short   '0 = Keine Vorgabe;1 = Aufwand;2 = Ertrag;3 = Aktiv; 4 = Passiv;5 = Vorgabe
        <VBFixedString(15)> Dim ERLOESBERICHTIGUNG As String   'hinterlegtes Steuerkennzeichen
        Dim SKONTO As Short   '1 = Debitor; 2 = Kreditor
        Dim INDEX1 As Short   'Merker f?r Kontoart(Auswertung)
        Dim INDEX2 As Short  'Merker f?r Kontoauswertung
        Dim INDEX5 As Double   'Drucksteuerung
        Dim UST_VORANMELDUNG_SPALTE As Short   'Voranmeldung
        Dim UST_VORANMELDUNG_KENNUNG As Short
        Dim UST_JAHRESMELDUNG_SPALTE As Short   'Jahresmeldung
        Dim UST_JAHRESMELDUNG_KENNUNG As Short
        Dim POS_GLIEDERUNG As Short
        <VBFixedString(40)> Dim ADRESSE As String
        <VBFixedString(40)> Dim RESERVE1 As String
        <VBFixedString(40)> Dim RESERVE2 As String

        ''' <summary>
        ''' The fields from here to the end have no counterpart in any of the older account layouts.
        ''' </summary>
        Dim ONLINE As Boolean
        <VBFixedString(40)> Dim BANK As String
        ''' <summary>
        ''' Eight characters, the length of a German bank code.
        ''' </summary>
        <VBFixedString(8)> Dim BLZ As String
        <VBFixedString(15)> Dim KONTONUMMER As String
        Dim KENNUNG1 As Boolean
        <VBFixedString(40)> Dim KENNUNG1_TEXT As String
        <VBFixedString(40)> Dim KENNUNG1_USER As String
        <VBFixedString(40)> Dim KENNUNG1_KENNWORT As String
        Dim BankingHBCI As Boolean
        <VBFixedString(40)> Dim KENNUNG2_TEXT As String
        <VBFixedString(40)> Dim KENNUNG2_USER As String
        <VBFixedString(40)> Dim KENNUNG2_KENNWORT As String
        Dim BankingDTA As Boolean
        <VBFixedString(40)> Dim KENNUNG3_TEXT As String
        <VBFixedString(40)> Dim KENNUNG3_USER As String
        <VBFixedString(40)> Dim KENNUNG3_KENNWORT As String
        Dim KENNUNG4 As Short
        <VBFixedString(40)> Dim KENNUNG4_TEXT As String
        <VBFixedString(40)> Dim KENNUNG4_USER As String
        <VBFixedString(40)> Dim KENNUNG4_KENNWORT As String
        ''' <summary>
        ''' 34 and 11 are the maximum lengths of an IBAN and a BIC, so valid values are never cut
        ''' off.
        ''' </summary>
        <VBFixedString(34)> Dim IBAN As String
        <VBFixedString(11)> Dim BIC As String

    End Structure

    ''' <summary>
    ''' Older account layout with 5-character numbers and three name lines. Converting it to
    ''' TYPE_DEF_KONTO pads NUMMER, KURZZEICHEN, UNTERKONTO and ERLOESBERICHTIGUNG from 5 to 15
    ''' characters, and STEUERKENNUNG goes from Short to Boolean.
    ''' </summary>
    Public Structure TYPE_DEF_KONTO_ALT1
        <VBFixedString(5)> Dim Nummer As String
        <VBFixedString(5)> Dim KURZZEICHEN As String
        <VBFixedString(40)> Dim namen1 As String
        <VBFixedString(40)> Dim namen2 As String
        <VBFixedString(40)> Dim namen3 As String
        <VBFixedString(5)> Dim UNTERKONTO As String
        <VBFixedString(8)> Dim ANLEGEN As String
        Dim KLASSE As Short
        Dim KONTO_FREI As Short
        Dim KONTENART_GLIEDERUNG_EINFACH As Short
        Dim STEUERKENNUNG As Short
        Dim KONTENART_GLIEDERUNG_KOMPLEX As Short
        <VBFixedString(5)> Dim ERLOESBERICHTIGUNG As String
        Dim sKonto As Short
        Dim index1 As Short
        Dim index2 As Short
        Dim INDEX3 As Short
        Dim INDEX4 As Short
        Dim index5 As Double
        Dim UST_SPALTE As Short
        Dim UST_KENNUNG As Short
        Dim POS_GLIEDERUNG As Short
        <VBFixedString(40)> Dim ADRESSE As String
        <VBFixedString(40)> Dim RESERVE1 As String
        <VBFixedString(40)> Dim RESERVE2 As String
    End Structure

    ''' <summary>
    ''' Unlike TYPE_DEF_KONTO_ALT1, the strings here have no fixed length and the numbers are
    ''' Integer. FilePut writes such strings with a length prefix, so records differ in size and
    ''' cannot be read with the fixed layout.
    ''' </summary>
    Public Structure TYPE_DEF_KONTO_ALT1_705
        Dim Nummer As String
        Dim KURZZEICHEN As String
        Dim namen1 As String
        Dim namen2 As String
        Dim namen3 As String
        Dim NAMEN4 As String
        Dim NAMEN5 As String
        Dim NAMEN6 As String
        Dim UNTERKONTO As String
        Dim ANLEGEN As String
        Dim KLASSE As Integer
        Dim KONTO_FREI As Integer
        Dim KONTENART_GLIEDERUNG_EINFACH As Integer
        Dim STEUERKENNUNG As Integer
        Dim KONTENART_GLIEDERUNG_KOMPLEX As Integer
        Dim ERLOESBERICHTIGUNG As String
        Dim sKonto As Integer
        Dim index1 As Integer
        Dim index2 As Integer
        Dim index5 As Double
        Dim UST_VORANMELDUNG_SPALTE As Integer
        Dim UST_VORANMELDUNG_KENNUNG As Integer
        Dim UST_JAHRESMELDUNG_SPALTE As Integer
        Dim UST_JAHRESMELDUNG_KENNUNG As Integer
        Dim POS_GLIEDERUNG As Integer
        Dim ADRESSE As String
        Dim RESERVE1 As String
        Dim RESERVE2 As String
    End Structure

    Public Structure TYPE_DEF_KONTO_ALT2
        Dim Nummer As String
        Dim KURZZEICHEN As String
        Dim namen1 As String
        Dim namen2 As String
        Dim namen3 As String
        Dim UNTERKONTO As String
        Dim ANLEGEN As String
        Dim KLASSE As Integer
        Dim KONTO_FREI As Integer
        Dim KONTENART_GLIEDERUNG_EINFACH As Integer
        Dim STEUERKENNUNG As Integer
        Dim KONTENART_GLIEDERUNG_KOMPLEX As Integer
    End Structure

    Public Structure TYPE_DEF_KONTO_ALT3
        Dim Nummer As String
        Dim KURZZEICHEN As String
        Dim namen1 As String
        Dim namen2 As String
        Dim namen3 As String
        Dim UNTERKONTO As String
        Dim ANLEGEN As String
        Dim KLASSE As Integer
        Dim KONTO_FREI As Integer
        Dim KONTENART_GLIEDERUNG_EINFACH As Integer
        Dim STEUERKENNUNG As Integer
        Dim KONTENART_GLIEDERUNG_KOMPLEX As Integer
        Dim ERLOESBERICHTIGUNG As String
        Dim sKonto As Integer
        Dim index1 As Integer
        Dim UST_SPALTE As Integer
        Dim UST_KENNUNG As Integer
        Dim POS_GLIEDERUNG As Integer
    End Structure

    Public Structure TYPE_DEF_SALDEN_MONATSSUMMEN
        Dim Dou_SUMMESOLL As Double
        Dim Dou_SUMMEHABEN As Double
        Dim Dou_SOLL As Double
        Dim Dou_HABEN As Double
        Dim Str_DATUM As String
        Dim Sho_KONTO_ANZAHL As Short
    End Structure
#End Region

#Region "noch &SO166;berarbeiten"
    ''' <summary>
    ''' The Str_ prefix does not match the type: the two amount fields are Double.
    ''' </summary>
    Public Structure TYPE_DEF_SALDEN_MONATSSUMMEN_KONTEN
        Dim Str_KONTO_NUMMER As String
        Dim Str_KONTO_NAMEN As String
        Dim Str_KONTO_SOLL As Double
        Dim Str_KONTO_HABEN As Double
    End Structure
#End Region

End Module
