Partial Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents FunktionBeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartGleich As System.Windows.Forms.PictureBox
    Friend WithEvents ChartAuf As System.Windows.Forms.PictureBox
    Friend WithEvents ChartAb As System.Windows.Forms.PictureBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TpLinks As System.Windows.Forms.TabPage
    Friend WithEvents TpVotum As System.Windows.Forms.TabPage
End Class
