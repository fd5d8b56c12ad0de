<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StkTransferToEngg
    Inherits StockTransfer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'StkTransferToEngg
        '
        Me.Name = "StkTransferToEngg"
        Me.Text = "Move Stock To Engineer"
        Me.ResumeLayout(False)

    End Sub
End Class
