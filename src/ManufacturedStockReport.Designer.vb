<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManufacturedStockReport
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.colbtnSelect = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colmecode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colmake = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCapacity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBatchCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtsearchcompany = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtItemGroup = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTotQty = New System.Windows.Forms.TextBox
        Me.Btnprnt = New System.Windows.Forms.Button
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(62, 30)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(125, 26)
        Me.dtpFrom.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "From"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(194, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To"
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(225, 30)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(125, 26)
        Me.dtpTo.TabIndex = 3
        '
        'dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnSelect, Me.colmecode, Me.colmake, Me.colmodel, Me.colCapacity, Me.colQty, Me.colBatchCode})
        Me.dgv.GridColor = System.Drawing.Color.White
        Me.dgv.Location = New System.Drawing.Point(-14, 63)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(919, 513)
        Me.dgv.TabIndex = 8
        '
        'colbtnSelect
        '
        Me.colbtnSelect.DataPropertyName = "colbtnSelect"
        Me.colbtnSelect.HeaderText = ""
        Me.colbtnSelect.Name = "colbtnSelect"
        Me.colbtnSelect.ReadOnly = True
        Me.colbtnSelect.Text = "Select"
        Me.colbtnSelect.UseColumnTextForButtonValue = True
        Me.colbtnSelect.Visible = False
        Me.colbtnSelect.Width = 80
        '
        'colmecode
        '
        Me.colmecode.HeaderText = "MeCode"
        Me.colmecode.Name = "colmecode"
        Me.colmecode.ReadOnly = True
        '
        'colmake
        '
        Me.colmake.HeaderText = "Make"
        Me.colmake.Name = "colmake"
        Me.colmake.ReadOnly = True
        Me.colmake.Width = 250
        '
        'colmodel
        '
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        Me.colmodel.Width = 240
        '
        'colCapacity
        '
        Me.colCapacity.HeaderText = "Capacity"
        Me.colCapacity.Name = "colCapacity"
        Me.colCapacity.ReadOnly = True
        Me.colCapacity.Width = 190
        '
        'colQty
        '
        Me.colQty.HeaderText = "Qty"
        Me.colQty.Name = "colQty"
        Me.colQty.ReadOnly = True
        '
        'colBatchCode
        '
        Me.colBatchCode.HeaderText = "Batcode"
        Me.colBatchCode.Name = "colBatchCode"
        Me.colBatchCode.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtsearchcompany)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtItemGroup)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(379, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(526, 65)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Searching Index"
        '
        'txtsearchcompany
        '
        Me.txtsearchcompany.Location = New System.Drawing.Point(9, 38)
        Me.txtsearchcompany.Name = "txtsearchcompany"
        Me.txtsearchcompany.Size = New System.Drawing.Size(283, 26)
        Me.txtsearchcompany.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(352, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 18)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "By Model"
        '
        'txtItemGroup
        '
        Me.txtItemGroup.Location = New System.Drawing.Point(295, 39)
        Me.txtItemGroup.Name = "txtItemGroup"
        Me.txtItemGroup.Size = New System.Drawing.Size(228, 26)
        Me.txtItemGroup.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(48, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 18)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "By Make"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(618, 594)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 18)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Total Quantity"
        '
        'txtTotQty
        '
        Me.txtTotQty.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTotQty.Location = New System.Drawing.Point(722, 591)
        Me.txtTotQty.Name = "txtTotQty"
        Me.txtTotQty.ReadOnly = True
        Me.txtTotQty.Size = New System.Drawing.Size(131, 26)
        Me.txtTotQty.TabIndex = 15
        '
        'Btnprnt
        '
        Me.Btnprnt.Location = New System.Drawing.Point(414, 591)
        Me.Btnprnt.Name = "Btnprnt"
        Me.Btnprnt.Size = New System.Drawing.Size(75, 26)
        Me.Btnprnt.TabIndex = 16
        Me.Btnprnt.Text = "Print"
        Me.Btnprnt.UseVisualStyleBackColor = True
        '
        'ManufacturedStockReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(919, 622)
        Me.Controls.Add(Me.Btnprnt)
        Me.Controls.Add(Me.txtTotQty)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpFrom)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ManufacturedStockReport"
        Me.Text = "ManufacturedStockReport"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents colbtnSelect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colmecode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmake As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCapacity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBatchCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtsearchcompany As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtItemGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTotQty As System.Windows.Forms.TextBox
    Friend WithEvents Btnprnt As System.Windows.Forms.Button
End Class
