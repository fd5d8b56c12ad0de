<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SPARESSTOCKREPORT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SPARESSTOCKREPORT))
        Me.dgviewStock = New System.Windows.Forms.DataGridView
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colitemname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBatchcode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label13 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblStockValue = New DevComponents.DotNetBar.LabelX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.Btnprnt = New System.Windows.Forms.Button
        Me.txtCat = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtItem = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtSubcat = New DevComponents.DotNetBar.Controls.TextBoxX
        CType(Me.dgviewStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgviewStock
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgviewStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgviewStock.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgviewStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewStock.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCategory, Me.colSubCategory, Me.colitemname, Me.colQuantity, Me.colBatchcode, Me.colPrice})
        Me.dgviewStock.Location = New System.Drawing.Point(2, 37)
        Me.dgviewStock.Margin = New System.Windows.Forms.Padding(5)
        Me.dgviewStock.Name = "dgviewStock"
        Me.dgviewStock.ReadOnly = True
        Me.dgviewStock.RowHeadersVisible = False
        Me.dgviewStock.Size = New System.Drawing.Size(855, 511)
        Me.dgviewStock.TabIndex = 0
        '
        'colCategory
        '
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.ReadOnly = True
        Me.colCategory.Width = 150
        '
        'colSubCategory
        '
        Me.colSubCategory.HeaderText = "SubCategory"
        Me.colSubCategory.Name = "colSubCategory"
        Me.colSubCategory.ReadOnly = True
        Me.colSubCategory.Width = 150
        '
        'colitemname
        '
        Me.colitemname.FillWeight = 98.47716!
        Me.colitemname.HeaderText = "Item Name"
        Me.colitemname.Name = "colitemname"
        Me.colitemname.ReadOnly = True
        Me.colitemname.Width = 250
        '
        'colQuantity
        '
        Me.colQuantity.FillWeight = 101.5228!
        Me.colQuantity.HeaderText = "Quantity"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.ReadOnly = True
        '
        'colBatchcode
        '
        Me.colBatchcode.HeaderText = "Batchcode"
        Me.colBatchcode.Name = "colBatchcode"
        Me.colBatchcode.ReadOnly = True
        '
        'colPrice
        '
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(2, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Spares Stock Report"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "ItemCode"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 232
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Item Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 232
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 232
        '
        'lblStockValue
        '
        Me.lblStockValue.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStockValue.Location = New System.Drawing.Point(454, 6)
        Me.lblStockValue.Name = "lblStockValue"
        Me.lblStockValue.Size = New System.Drawing.Size(94, 23)
        Me.lblStockValue.TabIndex = 29
        Me.lblStockValue.Text = "0"
        '
        'LabelX1
        '
        Me.LabelX1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(363, 5)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(94, 23)
        Me.LabelX1.TabIndex = 28
        Me.LabelX1.Text = "Stock Value:"
        '
        'Btnprnt
        '
        Me.Btnprnt.Location = New System.Drawing.Point(692, 4)
        Me.Btnprnt.Name = "Btnprnt"
        Me.Btnprnt.Size = New System.Drawing.Size(75, 23)
        Me.Btnprnt.TabIndex = 30
        Me.Btnprnt.Text = "Print"
        Me.Btnprnt.UseVisualStyleBackColor = True
        '
        'txtCat
        '
        Me.txtCat.Border.Class = "TextBoxBorder"
        Me.txtCat.Location = New System.Drawing.Point(177, 556)
        Me.txtCat.Name = "txtCat"
        Me.txtCat.Size = New System.Drawing.Size(184, 25)
        Me.txtCat.TabIndex = 31
        Me.txtCat.WatermarkText = "Search By Category"
        '
        'txtItem
        '
        Me.txtItem.Border.Class = "TextBoxBorder"
        Me.txtItem.Location = New System.Drawing.Point(367, 556)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(184, 25)
        Me.txtItem.TabIndex = 33
        Me.txtItem.WatermarkText = "Search By Item"
        '
        'txtSubcat
        '
        Me.txtSubcat.Border.Class = "TextBoxBorder"
        Me.txtSubcat.Location = New System.Drawing.Point(556, 556)
        Me.txtSubcat.Name = "txtSubcat"
        Me.txtSubcat.Size = New System.Drawing.Size(184, 25)
        Me.txtSubcat.TabIndex = 34
        Me.txtSubcat.WatermarkText = "Search By Sub Category"
        '
        'SPARESSTOCKREPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(857, 593)
        Me.Controls.Add(Me.txtSubcat)
        Me.Controls.Add(Me.txtItem)
        Me.Controls.Add(Me.txtCat)
        Me.Controls.Add(Me.Btnprnt)
        Me.Controls.Add(Me.lblStockValue)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.dgviewStock)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "SPARESSTOCKREPORT"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgviewStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgviewStock As System.Windows.Forms.DataGridView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblStockValue As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Btnprnt As System.Windows.Forms.Button
    Friend WithEvents colCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitemname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBatchcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtCat As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtItem As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSubcat As DevComponents.DotNetBar.Controls.TextBoxX
End Class
