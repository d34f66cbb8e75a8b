Imports FIMANFassade.DSMailOrder
Imports FIMANFassade.Modules.Enumerations
Imports FIMANHelper.SteuerDaten
Imports FIMANHelper.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EinkommensSteuer_Erklärung
    Inherits System.Windows.Forms.Form

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

End Class
