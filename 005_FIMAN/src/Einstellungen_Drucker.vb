Imports System.Drawing.Printing

''' <summary>
''' Carries the print settings through its properties: the caller sets them before showing the form,
''' Load copies them into the controls, and the caller reads them back after the form closes.
''' </summary>
Public Class Einstellungen_Drucker

    ''' <summary>
    ''' Farben and FarbNamen run in parallel: the combo index is used as the index into Farben, so
    ''' both need the same length and order.
    ''' </summary>
    Private Farben() As Color = {Color.LightBlue, Color.Black, Color.White, Color.Blue, Color.Green, Color.Orange}
    Private FarbNamen() As String = {"LightBlue", "Black", "White", "Blue", "Green", "Orange"}
    Private pStrUeberschrift As String
    Private mColFarbe As Color
    Private pBooOrientierung As Boolean
    Private mSizeColumn As PrintListView.SizeColumn
    Private mDrucker As String
    Private mGitterlinienZeichnen As Boolean

    Public Property Ueberschrift() As String
        Get
            Return pStrUeberschrift
        End Get
        Set(ByVal sUeberschrift As String)
            pStrUeberschrift = sUeberschrift
        End Set
    End Property

#Disable Warning IDE1006 ' Benennungsstile
    Public Property Farbe() As Color
#Enable Warning IDE1006 ' Benennungsstile
        Get
            Farbe = mColFarbe
        End Get
        Set(ByVal ColFarbe As Color)
            mColFarbe = ColFarbe
        End Set
    End Property

    ''' <summary>
    ''' True means landscape (rdbOrientierungQuer), False portrait.
    ''' </summary>
    Public Property Landscape() As Boolean
        Get
            Landscape = pBooOrientierung
        End Get
        Set(ByVal bolOrientierung As Boolean)
            pBooOrientierung = bolOrientierung
        End Set
    End Property
    Public Property SizeColumn() As PrintListView.SizeColumn
        Get
            SizeColumn = mSizeColumn
        End Get
        Set(ByVal sizeColumnNew As PrintListView.SizeColumn)
            mSizeColumn = sizeColumnNew
        End Set
    End Property

    Public Property Drucker() As String
        Get
            Drucker = mDrucker
        End Get
        Set(ByVal stringNew As String)
            mDrucker = stringNew
        End Set
    End Property


    Public Property GitterlinienZeichnen() As Boolean
        Get
            GitterlinienZeichnen = mGitterlinienZeichnen

        End Get
        Set(ByVal value As Boolean)
            mGitterlinienZeichnen = value
        End Set
    End Property

    Public Sub FarbenFestlegen()
        DoubleBuffered = True

        Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.Tochterformular)
        SchriftanpassungenAlle(Me, FormArt.Tochterformular)
        ButtonAnpassung(BtnWeiter, FormArt.Tochterformular, False)

    End Sub

    ''' <summary>
    ''' Values are applied here rather than in New because the caller can set the properties only
    ''' after construction.
    ''' </summary>
    Private Sub Einstellungen_Drucker_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Mono keeps a shown-again dialog's last result: without this, its close box would return an earlier Weiter's OK.
        Me.DialogResult = DialogResult.None
        Try
            Try
                Select Case pBooOrientierung
                    Case False
                        rdbOrientierungHoch.Checked = True
                    Case True
                        rdbOrientierungQuer.Checked = True
                End Select
                txtUeberschrift.Text = pStrUeberschrift
                chkGitterlinienZeichnen.Checked = mGitterlinienZeichnen
                ' A value other than Autosize or None leaves both buttons unchecked.
                Select Case mSizeColumn
                    Case PrintListView.SizeColumn.Autosize
                        rdbAutosize.Checked = True
                    Case PrintListView.SizeColumn.None
                        rdbNone.Checked = True
                End Select
                Farbe_auflisten(mColFarbe)
                GetInstalledPrinters()
            Catch ex As System.Exception

                Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_Load", ex, ex.Message, True, True, False)
            End Try
        Catch ex2 As System.Exception

            Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_Load", ex2, ex2.Message, True, True, False)
        End Try

    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Druckereinstellungen")
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Druckereinstellungen")

    End Sub

    Private Sub rdbOrientierungHoch_CheckedChanged(sender As Object, e As EventArgs) Handles rdbOrientierungHoch.CheckedChanged
        picHochformat.Visible = True
        picQuerformat.Visible = False

    End Sub

    Private Sub rdbOrientierungQuer_CheckedChanged(sender As Object, e As EventArgs) Handles rdbOrientierungQuer.CheckedChanged
        picHochformat.Visible = False
        picQuerformat.Visible = True

    End Sub

    Public Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            FarbenFestlegen()
            ' The fields still hold their defaults here, so this always checks portrait and leaves
            ' the title empty; Load applies the real values.
            Select Case pBooOrientierung
                Case False
                    rdbOrientierungHoch.Checked = True
                Case True
                    rdbOrientierungQuer.Checked = True
            End Select
            txtUeberschrift.Text = pStrUeberschrift
        Catch ex As System.Exception

            Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_New", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Orientation is stored only on user clicks, so setting Checked from code does not change the
    ''' stored value.
    ''' </summary>
    Private Sub rdbOrientierungHoch_Click(sender As Object, e As EventArgs) Handles rdbOrientierungHoch.Click
        Try
            pBooOrientierung = False
        Catch ex As System.Exception

            Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_OrientierungHoch", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub rdbOrientierungQuer_Click(sender As Object, e As EventArgs) Handles rdbOrientierungQuer.Click
        Try
            pBooOrientierung = True
        Catch ex As System.Exception

            Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_OrientierungQuer", ex, ex.Message, True, True, False)
        End Try

    End Sub


    ''' <summary>
    ''' Colour, title and grid lines are taken only here. Orientation, column sizing and printer are
    ''' stored as soon as they change, so closing the form any other way keeps those and drops the
    ''' rest.
    ''' </summary>
    Private Sub Command20_Click(sender As Object, e As EventArgs) Handles BtnWeiter.Click
        Try
            ' Relies on the combo order built by Farbe_auflisten matching Farben.
            mColFarbe = Farben(cboFarbe.SelectedIndex)
            pStrUeberschrift = txtUeberschrift.Text
            mGitterlinienZeichnen = chkGitterlinienZeichnen.Checked
            ' Weiter confirms the settings: the caller prints only then, not after the close box.
            Me.DialogResult = DialogResult.OK
        Catch ex As System.Exception

            Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_Command20", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub rdbAutosize_CheckedChanged(sender As Object, e As EventArgs) Handles rdbAutosize.CheckedChanged
        Try
            mSizeColumn = PrintListView.SizeColumn.Autosize
        Catch ex As System.Exception

            Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_Autosize", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub rdbNone_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNone.CheckedChanged
        Try
            mSizeColumn = PrintListView.SizeColumn.None
        Catch ex As System.Exception

            Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_rbNone", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub btnDrucker_Click(sender As Object, e As EventArgs)

        Dim printDoc As New PrintDocument()

    End Sub

    Private Sub GetInstalledPrinters()
        Try
            Dim sPrinter As String

            ' A new PrintDocument reports the system default printer as PrinterName.
            Dim printDoc As New PrintDocument()
            Dim defIndex As Integer = -1
            Dim selIndex As Integer = -1

            ' Default printer
            Dim defPrinter As String = printDoc.PrinterSettings.PrinterName

            ' clear the combo first
            cboDrucker.Items.Clear()

            ' loop through all the installed printers
            Dim i As Integer = 0
            For Each sPrinter In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                cboDrucker.Items.Add(sPrinter)

                ' see if this is current default printer
                If (sPrinter = defPrinter) Then defIndex = i
                If (sPrinter = mDrucker) Then selIndex = i
                i = i + 1

            Next

            ' Prefer the printer set in Drucker when it is installed
            If Not (selIndex < 0) Then defIndex = selIndex

            ' Assign default index
            If Not (defIndex < 0) Then
                ' This raises cboDrucker_SelectedIndexChanged, so mDrucker is replaced by the
                ' selected entry: the printer set in Drucker if installed, otherwise the default
                ' printer. If no installed printer matches either, nothing is selected and
                ' mDrucker keeps its value.
                cboDrucker.SelectedIndex = defIndex
            End If
        Catch ex As System.Exception


            Call Fehler.Anzeige("ERROR", "GetInstalledPrinters", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub cboDrucker_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDrucker.SelectedIndexChanged
        Try
            ' In DropDownList mode Text is the name of the selected printer.
            mDrucker = cboDrucker.Text
        Catch ex As System.Exception

            Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_cboDrucker", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Farbe_auflisten(ByVal farbAuswahl As Color)
        Dim indexx As Integer
        Try
            Dim i As Integer
            cboFarbe.Items.Clear()

            For i = 0 To FarbNamen.Length - 1
                cboFarbe.Items.Add(FarbNamen(i))
                ' Color equality also compares names, so a colour built from the same ARGB values
                ' does not match a named entry here.
                If farbAuswahl = Farben(i) Then
                    indexx = i
                End If
            Next i
            ' indexx starts at 0, so a colour not in the list selects the first entry, LightBlue.
            If Not indexx < 0 Then
                cboFarbe.SelectedIndex = indexx
            End If
        Catch ex As System.Exception

            Call Fehler.Anzeige("ERROR", "Einstellungen_Drucker_Farbe_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Class
