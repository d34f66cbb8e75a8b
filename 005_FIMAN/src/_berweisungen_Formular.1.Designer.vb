Imports System.ComponentModel
Imports System.Reflection
Imports System.Runtime.CompilerServices

Partial Class Überweisungen_Formular

    ''' <summary>
    ''' Creates the controls that the parts of this form declare (the designer part that created and
    ''' placed them is not in the tree; written from those parts). Each declared control still
    ''' Nothing is made through its WithEvents property, so its Handles clauses are joined. The tab
    ''' pages go into TabAdresseDokument and the module panels onto the form, where Load docks them
    ''' and the menu switches between them. Where the other controls sat is not known.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Const LBfl_Suche As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly
        Dim LTyp_Form As Type = GetType(Überweisungen_Formular)
        For Each LFeld As FieldInfo In LTyp_Form.GetFields(LBfl_Suche)
            Dim LAtt_Eigenschaft = LFeld.GetCustomAttribute(Of AccessedThroughPropertyAttribute)()
            If LAtt_Eigenschaft IsNot Nothing AndAlso GetType(Component).IsAssignableFrom(LFeld.FieldType) AndAlso LFeld.GetValue(Me) Is Nothing Then
                LTyp_Form.GetProperty(LAtt_Eigenschaft.PropertyName, LBfl_Suche).SetValue(Me, Activator.CreateInstance(LFeld.FieldType))
            End If
        Next

        Me.SuspendLayout()
        Me.TabAdresseDokument.TabPages.AddRange(New TabPage() {Me.PagDokument, Me.PagKostenverteilung, Me.PagSteuern})
        Me.Controls.AddRange(New Control() {Me.PanUeberweisung, Me.PanUebersichtstabelle, Me.PanDauerauftrag, Me.PanLetzterKontoauszug,
                                            Me.PanDurchzufUeberweisungen, Me.Modul_Anzeige7_DTA, Me.PanOnline, Me.PanDatenbank,
                                            Me.PanVerbindungAufbauen, Me.PanKontoauszug, Me.PanUebersicht, Me.PanDepotauszug,
                                            Me.PanServiceDienste, Me.PanAssistent})
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Name = "Überweisungen_Formular"
        Me.ResumeLayout(False)
    End Sub

End Class
