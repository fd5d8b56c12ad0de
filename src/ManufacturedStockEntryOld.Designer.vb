<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManufacturedStockEntryOld
    Inherits ManufacturedStockEntry

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ManufacturedStockEntryOld
        '
        Me.Name = "ManufacturedStockEntryOld"
        Me.Text = "Finished Stock Entry (MeSlNo)"
        Me.ResumeLayout(False)

    End Sub
End Class
