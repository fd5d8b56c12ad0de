<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpeningStockEntryOld
    Inherits OpeningStockEntry

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'OpeningStockEntryOld
        '
        Me.Name = "OpeningStockEntryOld"
        Me.Text = "Opening Stock (MeSlNo)"
        Me.ResumeLayout(False)

    End Sub
End Class
