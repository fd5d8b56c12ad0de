<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportIems
    Inherits ImportFromMachineExcel

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ImportIems
        '
        Me.Name = "ImportIems"
        Me.Text = "Import Details"
        Me.ResumeLayout(False)

    End Sub
End Class
