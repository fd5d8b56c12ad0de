<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class openingStockSpares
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(openingStockSpares))
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colitemcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcgst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsgst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtItemname = New System.Windows.Forms.TextBox()
        Me.lblitemname = New System.Windows.Forms.Label()
        Me.lblitemcode = New System.Windows.Forms.Label()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.txtPurchaseprice = New System.Windows.Forms.TextBox()
        Me.txtSalesprice = New System.Windows.Forms.TextBox()
        Me.lblsrate = New System.Windows.Forms.Label()
        Me.lblprate = New System.Windows.Forms.Label()
        Me.bntclear = New System.Windows.Forms.Button()
        Me.bntDelete = New System.Windows.Forms.Button()
        Me.bntAdd = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtItemGroup = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtitemcode = New System.Windows.Forms.TextBox()
        Me.txtbcode = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.txtSubCategory = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcgst = New System.Windows.Forms.TextBox()
        Me.txtsgst = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.Column1, Me.Column2, Me.colitemcode, Me.colitem, Me.colpprice, Me.colsprice, Me.colTax, Me.colcgst, Me.colsgst})
        Me.dgv.Location = New System.Drawing.Point(2, 174)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(826, 341)
        Me.dgv.TabIndex = 43
        '
        'btnselect
        '
        Me.btnselect.DataPropertyName = "btnselect"
        Me.btnselect.FillWeight = 0.008232719!
        Me.btnselect.HeaderText = ""
        Me.btnselect.Name = "btnselect"
        Me.btnselect.ReadOnly = True
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Category"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 150
        '
        'Column2
        '
        Me.Column2.HeaderText = "Subcategory"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 150
        '
        'colitemcode
        '
        Me.colitemcode.FillWeight = 0.1388516!
        Me.colitemcode.HeaderText = "ItemCode"
        Me.colitemcode.Name = "colitemcode"
        Me.colitemcode.ReadOnly = True
        Me.colitemcode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colitemcode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colitemcode.Width = 150
        '
        'colitem
        '
        Me.colitem.FillWeight = 1.073598!
        Me.colitem.HeaderText = "Item Name"
        Me.colitem.Name = "colitem"
        Me.colitem.ReadOnly = True
        Me.colitem.Width = 500
        '
        'colpprice
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colpprice.DefaultCellStyle = DataGridViewCellStyle2
        Me.colpprice.FillWeight = 8.439406!
        Me.colpprice.HeaderText = "P_Price"
        Me.colpprice.Name = "colpprice"
        Me.colpprice.ReadOnly = True
        Me.colpprice.Visible = False
        '
        'colsprice
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colsprice.DefaultCellStyle = DataGridViewCellStyle3
        Me.colsprice.FillWeight = 66.482!
        Me.colsprice.HeaderText = "S_Price"
        Me.colsprice.Name = "colsprice"
        Me.colsprice.ReadOnly = True
        Me.colsprice.Visible = False
        '
        'colTax
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colTax.DefaultCellStyle = DataGridViewCellStyle4
        Me.colTax.FillWeight = 523.8578!
        Me.colTax.HeaderText = "Tax Per"
        Me.colTax.Name = "colTax"
        Me.colTax.ReadOnly = True
        Me.colTax.Visible = False
        '
        'colcgst
        '
        Me.colcgst.HeaderText = "CGST"
        Me.colcgst.Name = "colcgst"
        Me.colcgst.ReadOnly = True
        '
        'colsgst
        '
        Me.colsgst.HeaderText = "SGST"
        Me.colsgst.Name = "colsgst"
        Me.colsgst.ReadOnly = True
        '
        'txtItemname
        '
        Me.txtItemname.Location = New System.Drawing.Point(107, 95)
        Me.txtItemname.Margin = New System.Windows.Forms.Padding(5)
        Me.txtItemname.Name = "txtItemname"
        Me.txtItemname.ReadOnly = True
        Me.txtItemname.Size = New System.Drawing.Size(144, 26)
        Me.txtItemname.TabIndex = 44
        Me.txtItemname.Tag = "A"
        '
        'lblitemname
        '
        Me.lblitemname.AutoSize = True
        Me.lblitemname.BackColor = System.Drawing.Color.Transparent
        Me.lblitemname.Location = New System.Drawing.Point(25, 100)
        Me.lblitemname.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblitemname.Name = "lblitemname"
        Me.lblitemname.Size = New System.Drawing.Size(83, 18)
        Me.lblitemname.TabIndex = 46
        Me.lblitemname.Text = "Item Name :"
        '
        'lblitemcode
        '
        Me.lblitemcode.AutoSize = True
        Me.lblitemcode.BackColor = System.Drawing.Color.Transparent
        Me.lblitemcode.Location = New System.Drawing.Point(30, 9)
        Me.lblitemcode.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblitemcode.Name = "lblitemcode"
        Me.lblitemcode.Size = New System.Drawing.Size(78, 18)
        Me.lblitemcode.TabIndex = 45
        Me.lblitemcode.Text = "Item Code :"
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(365, 123)
        Me.txtTax.Margin = New System.Windows.Forms.Padding(5)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(146, 26)
        Me.txtTax.TabIndex = 50
        Me.txtTax.Tag = "A"
        Me.txtTax.Text = "0"
        '
        'txtPurchaseprice
        '
        Me.txtPurchaseprice.Location = New System.Drawing.Point(365, 66)
        Me.txtPurchaseprice.Margin = New System.Windows.Forms.Padding(5)
        Me.txtPurchaseprice.Name = "txtPurchaseprice"
        Me.txtPurchaseprice.Size = New System.Drawing.Size(146, 26)
        Me.txtPurchaseprice.TabIndex = 48
        Me.txtPurchaseprice.Tag = "A"
        Me.txtPurchaseprice.Text = "0"
        '
        'txtSalesprice
        '
        Me.txtSalesprice.Location = New System.Drawing.Point(365, 95)
        Me.txtSalesprice.Margin = New System.Windows.Forms.Padding(5)
        Me.txtSalesprice.Name = "txtSalesprice"
        Me.txtSalesprice.Size = New System.Drawing.Size(146, 26)
        Me.txtSalesprice.TabIndex = 49
        Me.txtSalesprice.Tag = "A"
        Me.txtSalesprice.Text = "0"
        '
        'lblsrate
        '
        Me.lblsrate.AutoSize = True
        Me.lblsrate.BackColor = System.Drawing.Color.Transparent
        Me.lblsrate.Location = New System.Drawing.Point(271, 98)
        Me.lblsrate.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblsrate.Name = "lblsrate"
        Me.lblsrate.Size = New System.Drawing.Size(92, 18)
        Me.lblsrate.TabIndex = 52
        Me.lblsrate.Text = "Selling Price :"
        '
        'lblprate
        '
        Me.lblprate.AutoSize = True
        Me.lblprate.BackColor = System.Drawing.Color.Transparent
        Me.lblprate.Location = New System.Drawing.Point(255, 69)
        Me.lblprate.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblprate.Name = "lblprate"
        Me.lblprate.Size = New System.Drawing.Size(109, 18)
        Me.lblprate.TabIndex = 51
        Me.lblprate.Text = "Purchase Price :"
        '
        'bntclear
        '
        Me.bntclear.BackgroundImage = CType(resources.GetObject("bntclear.BackgroundImage"), System.Drawing.Image)
        Me.bntclear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntclear.Location = New System.Drawing.Point(656, 117)
        Me.bntclear.Margin = New System.Windows.Forms.Padding(5)
        Me.bntclear.Name = "bntclear"
        Me.bntclear.Size = New System.Drawing.Size(71, 28)
        Me.bntclear.TabIndex = 56
        Me.bntclear.Text = "Refresh"
        Me.bntclear.UseVisualStyleBackColor = True
        '
        'bntDelete
        '
        Me.bntDelete.BackgroundImage = CType(resources.GetObject("bntDelete.BackgroundImage"), System.Drawing.Image)
        Me.bntDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntDelete.Location = New System.Drawing.Point(585, 117)
        Me.bntDelete.Margin = New System.Windows.Forms.Padding(5)
        Me.bntDelete.Name = "bntDelete"
        Me.bntDelete.Size = New System.Drawing.Size(71, 28)
        Me.bntDelete.TabIndex = 55
        Me.bntDelete.Text = "Remove"
        Me.bntDelete.UseVisualStyleBackColor = True
        '
        'bntAdd
        '
        Me.bntAdd.BackgroundImage = CType(resources.GetObject("bntAdd.BackgroundImage"), System.Drawing.Image)
        Me.bntAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntAdd.Location = New System.Drawing.Point(519, 117)
        Me.bntAdd.Margin = New System.Windows.Forms.Padding(5)
        Me.bntAdd.Name = "bntAdd"
        Me.bntAdd.Size = New System.Drawing.Size(71, 28)
        Me.bntAdd.TabIndex = 54
        Me.bntAdd.Text = "Enter"
        Me.bntAdd.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtItemGroup)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(519, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(219, 79)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Searching Index"
        '
        'txtItemGroup
        '
        Me.txtItemGroup.Location = New System.Drawing.Point(12, 44)
        Me.txtItemGroup.Name = "txtItemGroup"
        Me.txtItemGroup.Size = New System.Drawing.Size(199, 26)
        Me.txtItemGroup.TabIndex = 39
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(8, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(178, 18)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Enter Item Name  to Search"
        '
        'txtitemcode
        '
        Me.txtitemcode.Location = New System.Drawing.Point(107, 5)
        Me.txtitemcode.Name = "txtitemcode"
        Me.txtitemcode.ReadOnly = True
        Me.txtitemcode.Size = New System.Drawing.Size(93, 26)
        Me.txtitemcode.TabIndex = 83
        '
        'txtbcode
        '
        Me.txtbcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtbcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtbcode.Location = New System.Drawing.Point(107, 124)
        Me.txtbcode.Name = "txtbcode"
        Me.txtbcode.Size = New System.Drawing.Size(144, 26)
        Me.txtbcode.TabIndex = 250
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(27, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 18)
        Me.Label14.TabIndex = 249
        Me.Label14.Text = "Batch code:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(259, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 18)
        Me.Label6.TabIndex = 251
        Me.Label6.Text = "Opening Stock :"
        '
        'txtQuantity
        '
        Me.txtQuantity.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantity.Location = New System.Drawing.Point(366, 36)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(144, 26)
        Me.txtQuantity.TabIndex = 252
        '
        'txtSubCategory
        '
        Me.txtSubCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSubCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSubCategory.Location = New System.Drawing.Point(107, 67)
        Me.txtSubCategory.Name = "txtSubCategory"
        Me.txtSubCategory.ReadOnly = True
        Me.txtSubCategory.Size = New System.Drawing.Size(144, 26)
        Me.txtSubCategory.TabIndex = 256
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 18)
        Me.Label2.TabIndex = 255
        Me.Label2.Text = "Sub Category :"
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(107, 38)
        Me.txtCategory.Margin = New System.Windows.Forms.Padding(5)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.ReadOnly = True
        Me.txtCategory.Size = New System.Drawing.Size(144, 26)
        Me.txtCategory.TabIndex = 253
        Me.txtCategory.Tag = "A"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(38, 43)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 18)
        Me.Label3.TabIndex = 254
        Me.Label3.Text = "Category :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(0, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(363, 20)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Click Select Corresponding to the Item to Add Stock"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(391, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(433, 15)
        Me.Label5.TabIndex = 257
        Me.Label5.Text = "Click Select Button then Enter the Batch code and press Remove Button to Remove"
        '
        'txtcgst
        '
        Me.txtcgst.Location = New System.Drawing.Point(365, 124)
        Me.txtcgst.Name = "txtcgst"
        Me.txtcgst.Size = New System.Drawing.Size(55, 26)
        Me.txtcgst.TabIndex = 261
        Me.txtcgst.Visible = False
        '
        'txtsgst
        '
        Me.txtsgst.Location = New System.Drawing.Point(456, 123)
        Me.txtsgst.Name = "txtsgst"
        Me.txtsgst.Size = New System.Drawing.Size(54, 26)
        Me.txtsgst.TabIndex = 259
        Me.txtsgst.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Cambria", 9.25!)
        Me.Label21.Location = New System.Drawing.Point(426, 129)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 16)
        Me.Label21.TabIndex = 260
        Me.Label21.Text = "SGST :"
        Me.Label21.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(320, 127)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 18)
        Me.Label8.TabIndex = 258
        Me.Label8.Text = "CGST :"
        '
        'openingStockSpares
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(828, 530)
        Me.Controls.Add(Me.txtcgst)
        Me.Controls.Add(Me.txtsgst)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSubCategory)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtbcode)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtitemcode)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bntclear)
        Me.Controls.Add(Me.bntDelete)
        Me.Controls.Add(Me.bntAdd)
        Me.Controls.Add(Me.txtTax)
        Me.Controls.Add(Me.txtPurchaseprice)
        Me.Controls.Add(Me.txtSalesprice)
        Me.Controls.Add(Me.lblsrate)
        Me.Controls.Add(Me.lblprate)
        Me.Controls.Add(Me.txtItemname)
        Me.Controls.Add(Me.lblitemname)
        Me.Controls.Add(Me.lblitemcode)
        Me.Controls.Add(Me.dgv)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "openingStockSpares"
        Me.Text = "openingStockSpares"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents txtItemname As System.Windows.Forms.TextBox
    Friend WithEvents lblitemname As System.Windows.Forms.Label
    Friend WithEvents lblitemcode As System.Windows.Forms.Label
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents txtPurchaseprice As System.Windows.Forms.TextBox
    Friend WithEvents txtSalesprice As System.Windows.Forms.TextBox
    Friend WithEvents lblsrate As System.Windows.Forms.Label
    Friend WithEvents lblprate As System.Windows.Forms.Label
    Friend WithEvents bntclear As System.Windows.Forms.Button
    Friend WithEvents bntDelete As System.Windows.Forms.Button
    Friend WithEvents bntAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtItemGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtitemcode As System.Windows.Forms.TextBox
    Friend WithEvents txtbcode As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents txtSubCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtcgst As System.Windows.Forms.TextBox
    Friend WithEvents txtsgst As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitemcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcgst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsgst As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
