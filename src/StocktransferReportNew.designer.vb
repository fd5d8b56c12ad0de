<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StocktransferReportNew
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.dgviewitem = New System.Windows.Forms.DataGridView()
        Me.bntremove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coldate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpurpose = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubcategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colqty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colrack = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Butnprint = New System.Windows.Forms.Button()
        CType(Me.dgviewitem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(101, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 20)
        Me.Label1.TabIndex = 252
        Me.Label1.Text = "From:"
        '
        'dtp1
        '
        Me.dtp1.Location = New System.Drawing.Point(153, 15)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(130, 27)
        Me.dtp1.TabIndex = 251
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(291, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label2.TabIndex = 254
        Me.Label2.Text = "To:"
        '
        'Dtp2
        '
        Me.Dtp2.Location = New System.Drawing.Point(328, 15)
        Me.Dtp2.Name = "Dtp2"
        Me.Dtp2.Size = New System.Drawing.Size(130, 27)
        Me.Dtp2.TabIndex = 253
        '
        'dgviewitem
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgviewitem.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgviewitem.BackgroundColor = System.Drawing.Color.White
        Me.dgviewitem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewitem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bntremove, Me.colslno, Me.coldate, Me.colpurpose, Me.colCategory, Me.colSubcategory, Me.colcompany, Me.colItem, Me.colqty, Me.colrack, Me.colbcode})
        Me.dgviewitem.Location = New System.Drawing.Point(5, 50)
        Me.dgviewitem.Name = "dgviewitem"
        Me.dgviewitem.ReadOnly = True
        Me.dgviewitem.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgviewitem.RowHeadersVisible = False
        Me.dgviewitem.Size = New System.Drawing.Size(974, 480)
        Me.dgviewitem.TabIndex = 255
        '
        'bntremove
        '
        Me.bntremove.HeaderText = ""
        Me.bntremove.Name = "bntremove"
        Me.bntremove.ReadOnly = True
        Me.bntremove.Text = "Remove"
        Me.bntremove.ToolTipText = "Use to remove item from list"
        Me.bntremove.UseColumnTextForButtonValue = True
        Me.bntremove.Visible = False
        Me.bntremove.Width = 70
        '
        'colslno
        '
        Me.colslno.HeaderText = "Slno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 70
        '
        'coldate
        '
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.coldate.DefaultCellStyle = DataGridViewCellStyle2
        Me.coldate.HeaderText = "Date"
        Me.coldate.Name = "coldate"
        Me.coldate.ReadOnly = True
        Me.coldate.Width = 150
        '
        'colpurpose
        '
        Me.colpurpose.HeaderText = "Purpose"
        Me.colpurpose.Name = "colpurpose"
        Me.colpurpose.ReadOnly = True
        Me.colpurpose.Width = 200
        '
        'colCategory
        '
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.ReadOnly = True
        Me.colCategory.Width = 150
        '
        'colSubcategory
        '
        Me.colSubcategory.HeaderText = "SubCategory"
        Me.colSubcategory.Name = "colSubcategory"
        Me.colSubcategory.ReadOnly = True
        Me.colSubcategory.Width = 150
        '
        'colcompany
        '
        Me.colcompany.HeaderText = "Company"
        Me.colcompany.Name = "colcompany"
        Me.colcompany.ReadOnly = True
        Me.colcompany.Visible = False
        Me.colcompany.Width = 250
        '
        'colItem
        '
        Me.colItem.HeaderText = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.ReadOnly = True
        Me.colItem.Width = 200
        '
        'colqty
        '
        Me.colqty.HeaderText = "Quantity"
        Me.colqty.Name = "colqty"
        Me.colqty.ReadOnly = True
        Me.colqty.Width = 150
        '
        'colrack
        '
        Me.colrack.HeaderText = "Rack"
        Me.colrack.Name = "colrack"
        Me.colrack.ReadOnly = True
        Me.colrack.Visible = False
        '
        'colbcode
        '
        Me.colbcode.HeaderText = "Batchcode"
        Me.colbcode.Name = "colbcode"
        Me.colbcode.ReadOnly = True
        Me.colbcode.Width = 150
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(716, 16)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(81, 26)
        Me.btnsearch.TabIndex = 256
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(493, 15)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(217, 27)
        Me.txtfyear.TabIndex = 257
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(17, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 20)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "Select Date"
        '
        'Butnprint
        '
        Me.Butnprint.Location = New System.Drawing.Point(803, 15)
        Me.Butnprint.Name = "Butnprint"
        Me.Butnprint.Size = New System.Drawing.Size(81, 26)
        Me.Butnprint.TabIndex = 259
        Me.Butnprint.Text = "Print"
        Me.Butnprint.UseVisualStyleBackColor = True
        '
        'StocktransferReportNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(981, 531)
        Me.Controls.Add(Me.Butnprint)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.btnsearch)
        Me.Controls.Add(Me.dgviewitem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Dtp2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtp1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "StocktransferReportNew"
        Me.Text = "StocktransferReport"
        CType(Me.dgviewitem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgviewitem As System.Windows.Forms.DataGridView
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents bntremove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpurpose As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubcategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colqty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colrack As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Butnprint As System.Windows.Forms.Button
End Class
