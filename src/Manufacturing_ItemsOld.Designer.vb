<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manufacturing_ItemsOld
    Inherits Manufacturing_Items

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Manufacturing_ItemsOld
        '
        Me.Name = "Manufacturing_ItemsOld"
        Me.Text = "Production Entry (Engineer Wise)"
        Me.ResumeLayout(False)

    End Sub
End Class
