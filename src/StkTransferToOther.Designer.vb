<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StkTransferToOther
    Inherits StockTransfer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboTo = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lblpurpose
        '
        Me.lblpurpose.Text = "From Engineer"
        '
        'Label10
        '
        Me.Label10.Text = "To Engineer"
        '
        'txtrack
        '
        Me.txtrack.Visible = False
        '
        'cboTo
        '
        Me.cboTo.Location = New System.Drawing.Point(135, 111)
        Me.cboTo.Name = "cboTo"
        Me.cboTo.Size = New System.Drawing.Size(180, 25)
        Me.cboTo.TabIndex = 20
        '
        'colRack
        '
        Me.colRack.Visible = False
        '
        'StkTransferToOther
        '
        Me.Controls.Add(Me.cboTo)
        Me.Name = "StkTransferToOther"
        Me.Text = "Transfer Stock Between Engineers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboTo As System.Windows.Forms.ComboBox
End Class
