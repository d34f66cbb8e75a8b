Imports System.Data.Common

Public Class BankLeitZahlen
    Const GCStr_BankenBLZ As String = "bankleitzahlen.blz"
    Dim MT_BLZ(30000) As BankLeitZahlen_Modul_Def
    Private _MStr_BLZ_Nummer As String
    Private _MStr_BLZ_BIC As String
    Private _MStr_BLZ_Bankname As String
    Private _MStr_BLZ_Ort As String
    Private _MStr_BLZ_PLZ As String
    Private _MBoo_BankLeitZahlen_übernommen As Boolean
    Private _MStr_BootVerzeichnis As String
    Private _MSQLServer As SQLDatenbank

    ''' <summary>
    ''' Colours are applied after InitializeComponent because they style the controls it creates.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Farben_festlegen()
    End Sub


    ''' <summary>
    ''' Must be set before the form loads, because Load queries through this server.
    ''' </summary>
    Public Property Server() As SQLDatenbank
        Get
            Server = _MSQLServer
        End Get
        Set(ByVal value As SQLDatenbank)
            _MSQLServer = value
        End Set
    End Property


    Public Property BootVerzeichnis() As String
        Get
            BootVerzeichnis = _MStr_BootVerzeichnis
        End Get
        Set(ByVal value As String)
            _MStr_BootVerzeichnis = value
        End Set
    End Property


    Public Property Nummer() As String
        Get
            Nummer = _MStr_BLZ_Nummer
        End Get
        Set(ByVal value As String)
            _MStr_BLZ_Nummer = value
        End Set
    End Property


    Public Property Ort() As String
        Get
            Ort = _MStr_BLZ_Ort
        End Get
        Set(ByVal value As String)
            _MStr_BLZ_Ort = value
        End Set
    End Property


    Public Property BIC() As String
        Get
            BIC = _MStr_BLZ_BIC
        End Get
        Set(ByVal value As String)
            _MStr_BLZ_BIC = value
        End Set
    End Property


    Public Property PLZ() As String
        Get
            PLZ = _MStr_BLZ_PLZ
        End Get
        Set(ByVal value As String)
            _MStr_BLZ_PLZ = value
        End Set
    End Property


    Public Property Bankname() As String
        Get
            Bankname = _MStr_BLZ_Bankname
        End Get
        Set(ByVal value As String)
            _MStr_BLZ_Bankname = value
        End Set
    End Property

    Public Property BankLeitZahlen_übernommen() As Boolean
        Get
            BankLeitZahlen_übernommen = _MBoo_BankLeitZahlen_übernommen
        End Get
        Set(ByVal value As Boolean)
            _MBoo_BankLeitZahlen_übernommen = value
        End Set
    End Property


    Private Sub BankLeitZahlen_Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Saved widths are applied before the first fill.
        SpaltenBreite_laden_Tabelle("Bankleitzahlen", LvBankleitzahlen)

        BLZ_listen()
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Online_Banking")
    End Sub

    ''' <summary>
    ''' Hide does not raise FormClosed, so the column widths are not saved on this path. The
    ''' properties stay readable afterwards.
    ''' </summary>
    Private Sub BLZuebernehmen()
        _MStr_BLZ_Nummer = LblBLZ.Text
        _MStr_BLZ_Bankname = LblBank.Text
        _MStr_BLZ_BIC = LblBIC.Text

        _MBoo_BankLeitZahlen_übernommen = True
        Me.Hide()
    End Sub


    Public Sub BLZ_listen()
        Dim LStr_SQL_Text As String = ""
        ' The term is wrapped in % so LIKE matches it anywhere in a field; an empty box gives
        ' "%%", which matches every non-null value.
        Dim LStrSuchbegriff As String = "%" & txtSuchen.Text & "%"

        ' TOP 100 caps the list, so broad terms show only the first 100 banks by name. The same
        ' term is bound to all six placeholders.
        LStr_SQL_Text = "Select TOP 100 * from [FiBuBANKLEITZAHLEN]  where bzBLZ like @bzBLZ OR bzBezeichnung like @bzBezeichnung OR bzKurzBezeichnung like @bzKurzBezeichnung OR bzOrt like @bzOrt OR bzPLZ like @bzPLZ OR bzBIC like @bzBIC order by bzBezeichnung"

        CreateDataTable(LStr_SQL_Text, LStrSuchbegriff)

    End Sub

    Public Sub CreateDataTable(ByVal LStr_SQL_Text As String, ByVal LStrSuchbegriff As String)
        Try
            'Initialize the DataAdapter from a SQL select command.

            Dim Lstr_Sql As String = LStr_SQL_Text

            Dim LConnection As DbConnection = FIMANDatenbank.GetConnection(_MSQLServer)
            Dim LAdapter As DbDataAdapter = FIMANDatenbank.DataAdapter(_MSQLServer, Lstr_Sql, LConnection)

            ' Parameter names must match the placeholders in the SQL text, and all six carry the
            ' same search value.
            LAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@bzBLZ", DbType.String, _MSQLServer, LStrSuchbegriff))
            LAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@bzBezeichnung", DbType.String, _MSQLServer, LStrSuchbegriff))
            LAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@bzKurzBezeichnung", DbType.String, _MSQLServer, LStrSuchbegriff))
            LAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@bzOrt", DbType.String, _MSQLServer, LStrSuchbegriff))
            LAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@bzPLZ", DbType.String, _MSQLServer, LStrSuchbegriff))
            LAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@bzBIC", DbType.String, _MSQLServer, LStrSuchbegriff))

            ' Fill the DataSet.

            Dim LDs As New DataSet()
            LAdapter.Fill(LDs, "FiBuBANKLEITZAHLEN")
            Dim LDt As DataTable = LDs.Tables("FiBuBANKLEITZAHLEN")

            ' The list is cleared only after Fill succeeds, so a failed query leaves the previous
            ' results visible.
            LvBankleitzahlen.Items.Clear()
            ' Display table
            For Each LRow As DataRow In LDt.Rows
                ' Column order must match the designer's headers, because Uebernehmen reads the
                ' name from SubItems(1) and the BIC from SubItems(5).
                Dim Litm As New ListViewItem(LRow("bzBLZ").ToString)
                Litm.SubItems.Add(LRow("bzBEZEICHNUNG").ToString)
                Litm.SubItems.Add(LRow("bzKURZBEZEICHNUNG").ToString)
                Litm.SubItems.Add(LRow("bzPLZ").ToString)
                Litm.SubItems.Add(LRow("bzOrt").ToString)
                Litm.SubItems.Add(LRow("bzBIC").ToString)
                Litm.SubItems.Add(LRow("RZ").ToString)
                Litm.SubItems.Add(LRow("HBCIZugangDNS").ToString)
                Litm.SubItems.Add(LRow("HBCIVersion").ToString)
                Litm.SubItems.Add(LRow("PinTanZugangURL").ToString)
                ' CType throws on a DBNull date. The exception is logged and rethrown, and the
                ' rows added so far stay in the list.
                Dim DatLetzteAenderung As Date = CType(LRow("DatumLetzteAenderung"), Date)
                Dim DatImport As Date = CType(LRow("ImportDatum"), Date)
                Litm.SubItems.Add(DatLetzteAenderung.ToShortDateString)
                Litm.SubItems.Add(DatImport.ToShortDateString)
                ' Tag keeps the whole DataRow, so the other columns stay reachable from the item.
                Litm.Tag = LRow

                LvBankleitzahlen.Items.Add(Litm)

            Next

        Catch Ex As Exception
            FIMANLogging.WriteErrorLog("ERROR", "BankLeitZahlen", Ex)
            Throw Ex
        End Try
    End Sub


    Public Sub BLZ_laden()
        Dim L_StSchrittweite As Integer
        Dim LFltFortschritt As Long
        Dim LFltGesamt As Long
        Dim LStrDatensatz As String
        Dim LFltLänge As Long
        Dim LInt_Pos As Integer
        Dim LInt_PosStart As Integer
        Dim LStr_Trennzeichen As String
        Dim LInt_DateiNr As Integer
        ' The file name is appended straight to BootVerzeichnis, so that path must end with a
        ' separator.
        If My.Computer.FileSystem.FileExists(_MStr_BootVerzeichnis & GCStr_BankenBLZ) Then
            LInt_DateiNr = FreeFile()
            Try
                FileClose(LInt_DateiNr)

                FileOpen(LInt_DateiNr, _MStr_BootVerzeichnis & GCStr_BankenBLZ, OpenMode.Input, OpenAccess.Read, OpenShare.Default)

                Lock(LInt_DateiNr)
                LFltGesamt = LOF(LInt_DateiNr)
                LFltFortschritt = 0


                ' The global count is reset so a reload replaces the records instead of appending
                ' to them.
                GInt_BLZ_Anzahl = 0
                LStr_Trennzeichen = ";"

                Do Until EOF(LInt_DateiNr)
                    LStrDatensatz = LineInput(LInt_DateiNr)
                    LFltLänge = Len(LStrDatensatz)
                    LFltFortschritt = LFltFortschritt + LFltLänge

                    If LFltGesamt <> 0 Then
                        ' Progress counts characters without line breaks. For example, 5000 of
                        ' 20000 bytes gives 25.
                        L_StSchrittweite = (LFltFortschritt / LFltGesamt) * 100
                    End If

                    ' Each line is padded or cut to exactly 200 characters. A 60-character line
                    ' becomes 200, and a 250-character line loses its last 50.
                    LStrDatensatz = (LStrDatensatz & Space(200)).Substring(0, 200)

                    If Trim(LStrDatensatz) <> "" Then
                        LInt_Pos = 1
                        LInt_PosStart = 1

                        ' Only lines containing at least one ";" count as records.
                        If InStr(1, LStrDatensatz, LStr_Trennzeichen) > 0 Then
                            ' Records start at index 1, leaving slot 0 unused. The array holds
                            ' 30000 records, and one more throws.
                            GInt_BLZ_Anzahl = GInt_BLZ_Anzahl + 1

                            LInt_Pos = InStr(1, LStrDatensatz, LStr_Trennzeichen)
                            MT_BLZ(GInt_BLZ_Anzahl).BLZ = Mid(LStrDatensatz, LInt_PosStart, LInt_Pos - LInt_PosStart)
                            LInt_PosStart = LInt_Pos + 1

                            LInt_Pos = Naechstes_Trennzeichen(LStrDatensatz, LInt_PosStart, LStr_Trennzeichen)
                            MT_BLZ(GInt_BLZ_Anzahl).BEZEICHNUNG = Mid(LStrDatensatz, LInt_PosStart, LInt_Pos - LInt_PosStart)
                            LInt_PosStart = LInt_Pos + 1

                            LInt_Pos = Naechstes_Trennzeichen(LStrDatensatz, LInt_PosStart, LStr_Trennzeichen)
                            MT_BLZ(GInt_BLZ_Anzahl).KURZBEZEICHNUNG = Mid(LStrDatensatz, LInt_PosStart, LInt_Pos - LInt_PosStart)
                            LInt_PosStart = LInt_Pos + 1

                            LInt_Pos = Naechstes_Trennzeichen(LStrDatensatz, LInt_PosStart, LStr_Trennzeichen)
                            MT_BLZ(GInt_BLZ_Anzahl).PLZ = Mid(LStrDatensatz, LInt_PosStart, LInt_Pos - LInt_PosStart)
                            LInt_PosStart = LInt_Pos + 1

                            LInt_Pos = Naechstes_Trennzeichen(LStrDatensatz, LInt_PosStart, LStr_Trennzeichen)
                            MT_BLZ(GInt_BLZ_Anzahl).Ort = Mid(LStrDatensatz, LInt_PosStart, LInt_Pos - LInt_PosStart)
                            LInt_PosStart = LInt_Pos + 1

                            LInt_Pos = Naechstes_Trennzeichen(LStrDatensatz, LInt_PosStart, LStr_Trennzeichen)
                            MT_BLZ(GInt_BLZ_Anzahl).BTX_KENNUNG = Mid(LStrDatensatz, LInt_PosStart, LInt_Pos - LInt_PosStart)
                            LInt_PosStart = LInt_Pos + 1

                            LInt_Pos = InStr(LInt_PosStart, LStrDatensatz, LStr_Trennzeichen)
                            MT_BLZ(GInt_BLZ_Anzahl).BIC = Mid(LStrDatensatz, LInt_PosStart, Math.Max(0, Len(LStrDatensatz) - LInt_PosStart))
                            LInt_PosStart = LInt_Pos + 1
                        End If
                    End If
                Loop

            Catch Ex As Exception
                FIMANLogging.WriteErrorLog("ERROR", "BankLeitZahlen", Ex)
                Throw Ex
            Finally
                FileClose(LInt_DateiNr)
            End Try
        End If

    End Sub

    Private Function Naechstes_Trennzeichen(ByVal LStrDatensatz As String, ByVal LInt_PosStart As Integer, ByVal LStr_Trennzeichen As String) As Integer
        Dim LInt_Pos As Integer = InStr(LInt_PosStart, LStrDatensatz, LStr_Trennzeichen)
        If LInt_Pos = 0 Then LInt_Pos = Math.Max(Len(LStrDatensatz) + 1, LInt_PosStart)
        Return LInt_Pos
    End Function

    ''' <summary>
    ''' A single click only copies the selection into the labels. A double click or the ribbon
    ''' button also closes the form.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvBankleitzahlen.Click
        Uebernehmen()
    End Sub

    Public Sub Uebernehmen()
        Dim LIntX As Integer

        ' With no selection, the labels and stored values keep their previous contents.
        If LvBankleitzahlen.SelectedIndices.Count = 0 Then Exit Sub

        ' Only the first selected item is used.
        LIntX = LvBankleitzahlen.SelectedIndices(0)
        LblBLZ.Text = LvBankleitzahlen.Items(LIntX).Text
        LblBank.Text = LvBankleitzahlen.Items(LIntX).SubItems(1).Text
        LblBIC.Text = LvBankleitzahlen.Items(LIntX).SubItems(5).Text

        _MStr_BLZ_Nummer = LblBLZ.Text
        _MStr_BLZ_Bankname = LblBank.Text
        _MStr_BLZ_BIC = LblBIC.Text
    End Sub

    ''' <summary>
    ''' Callers check BankLeitZahlen_übernommen after the form closes to tell a pick from a cancel.
    ''' </summary>
    Private Sub Modul_beenden(ByVal LBoo_uebernehmen As Boolean)
        _MBoo_BankLeitZahlen_übernommen = LBoo_uebernehmen
        Me.Close()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        FIMANHilfe.aufrufen("OFFLINE_HILFE_Online_Banking")
    End Sub

    Private Sub txtSucheBIC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        BLZ_listen()

    End Sub

    Private Sub txtSuchen_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSuchen.GotFocus
        txtSuchen.SelectAll()
    End Sub

    ''' <summary>
    ''' Every keystroke runs a new database query.
    ''' </summary>
    Private Sub txtSuchen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSuchen.TextChanged
        BLZ_listen()
    End Sub


    Private Sub treeListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvBankleitzahlen.SelectedIndexChanged
    End Sub

    Private Sub BankLeitZahlen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Spaltenbreiten permanent abspeichern
        SpaltenBreite_speichern_Tabelle("Bankleitzahlen", LvBankleitzahlen)
    End Sub

    ''' <summary>
    ''' The flag is set True even when nothing is selected, and Nummer then keeps its earlier value.
    ''' </summary>
    Private Sub RbUebernehmen_Click(sender As Object, e As EventArgs) Handles RbUebernehmen.Click
        Uebernehmen()
        Modul_beenden(True)
    End Sub

    Private Sub RbAbbrechen_Click(sender As Object, e As EventArgs) Handles RbAbbrechen.Click
        Modul_beenden(False)
    End Sub

    Private Sub LvBankleitzahlen_DoubleClick(sender As Object, e As EventArgs) Handles LvBankleitzahlen.DoubleClick
        Uebernehmen()
        Modul_beenden(True)
    End Sub

    Public Sub Farben_festlegen()
        Me.DoubleBuffered = True
        HintergrundAnpassungForm(Me, FormArt.RibbonForm)
        ListViewAnpassung(LvBankleitzahlen, True, FormArt.RibbonList, False, False, FormName.Ribbon)
        RibbonAnpassung(Ribbon1, False, False, 200)


    End Sub
End Class
