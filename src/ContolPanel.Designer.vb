<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContolPanel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FlowLayoutPanelEx1 = New evleto.FlowLayoutPanelEx()
        Me.btnSales = New System.Windows.Forms.Button()
        Me.btnPurchase = New System.Windows.Forms.Button()
        Me.btnStamping = New System.Windows.Forms.Button()
        Me.btnService = New System.Windows.Forms.Button()
        Me.btnReceipt = New System.Windows.Forms.Button()
        Me.btnStock = New System.Windows.Forms.Button()
        Me.FlowLayoutPanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanelEx1
        '
        Me.FlowLayoutPanelEx1.Controls.Add(Me.btnSales)
        Me.FlowLayoutPanelEx1.Controls.Add(Me.btnPurchase)
        Me.FlowLayoutPanelEx1.Controls.Add(Me.btnStamping)
        Me.FlowLayoutPanelEx1.Controls.Add(Me.btnService)
        Me.FlowLayoutPanelEx1.Controls.Add(Me.btnReceipt)
        Me.FlowLayoutPanelEx1.Controls.Add(Me.btnStock)
        Me.FlowLayoutPanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelEx1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanelEx1.Name = "FlowLayoutPanelEx1"
        Me.FlowLayoutPanelEx1.Size = New System.Drawing.Size(170, 270)
        Me.FlowLayoutPanelEx1.TabIndex = 0
        '
        'btnSales
        '
        Me.btnSales.Name = "btnSales"
        Me.btnSales.Size = New System.Drawing.Size(164, 40)
        Me.btnSales.TabIndex = 0
        Me.btnSales.Text = "Sales Entry"
        Me.btnSales.UseVisualStyleBackColor = True
        '
        'btnPurchase
        '
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(164, 40)
        Me.btnPurchase.TabIndex = 1
        Me.btnPurchase.Text = "Purchase Entry"
        Me.btnPurchase.UseVisualStyleBackColor = True
        '
        'btnStamping
        '
        Me.btnStamping.Name = "btnStamping"
        Me.btnStamping.Size = New System.Drawing.Size(164, 40)
        Me.btnStamping.TabIndex = 2
        Me.btnStamping.Text = "Stamping Request"
        Me.btnStamping.UseVisualStyleBackColor = True
        '
        'btnService
        '
        Me.btnService.Name = "btnService"
        Me.btnService.Size = New System.Drawing.Size(164, 40)
        Me.btnService.TabIndex = 3
        Me.btnService.Text = "Service Entry"
        Me.btnService.UseVisualStyleBackColor = True
        '
        'btnReceipt
        '
        Me.btnReceipt.Name = "btnReceipt"
        Me.btnReceipt.Size = New System.Drawing.Size(164, 40)
        Me.btnReceipt.TabIndex = 4
        Me.btnReceipt.Text = "Receipt Entry"
        Me.btnReceipt.UseVisualStyleBackColor = True
        '
        'btnStock
        '
        Me.btnStock.Name = "btnStock"
        Me.btnStock.Size = New System.Drawing.Size(164, 40)
        Me.btnStock.TabIndex = 5
        Me.btnStock.Text = "Stock Report"
        Me.btnStock.UseVisualStyleBackColor = True
        '
        'ContolPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(170, 270)
        Me.Controls.Add(Me.FlowLayoutPanelEx1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ContolPanel"
        Me.ShowInTaskbar = False
        Me.Text = "Short Cuts"
        Me.FlowLayoutPanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanelEx1 As evleto.FlowLayoutPanelEx
    Friend WithEvents btnSales As System.Windows.Forms.Button
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents btnStamping As System.Windows.Forms.Button
    Friend WithEvents btnService As System.Windows.Forms.Button
    Friend WithEvents btnReceipt As System.Windows.Forms.Button
    Friend WithEvents btnStock As System.Windows.Forms.Button
End Class
