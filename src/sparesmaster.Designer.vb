<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sparesmaster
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sparesmaster))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPurchaseprice = New System.Windows.Forms.TextBox()
        Me.txtSalesprice = New System.Windows.Forms.TextBox()
        Me.txtItemname = New System.Windows.Forms.TextBox()
        Me.cmbItemcode = New System.Windows.Forms.ComboBox()
        Me.lblsrate = New System.Windows.Forms.Label()
        Me.lblitemname = New System.Windows.Forms.Label()
        Me.lblitemcode = New System.Windows.Forms.Label()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colitemcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colitem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colhsn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optSubCat = New System.Windows.Forms.RadioButton()
        Me.optCat = New System.Windows.Forms.RadioButton()
        Me.optItem = New System.Windows.Forms.RadioButton()
        Me.txtItemGroup = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.bntclear = New System.Windows.Forms.Button()
        Me.bntDelete = New System.Windows.Forms.Button()
        Me.bntModify = New System.Windows.Forms.Button()
        Me.bntAdd = New System.Windows.Forms.Button()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSubCategory = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txthsn = New System.Windows.Forms.TextBox()
        Me.btngstmodi = New System.Windows.Forms.Button()
        Me.btngst = New System.Windows.Forms.Button()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(42, 271)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 17)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Tax Rate :"
        Me.Label1.Visible = False
        '
        'txtPurchaseprice
        '
        Me.txtPurchaseprice.Location = New System.Drawing.Point(628, 4)
        Me.txtPurchaseprice.Margin = New System.Windows.Forms.Padding(5)
        Me.txtPurchaseprice.Name = "txtPurchaseprice"
        Me.HelpProvider1.SetShowHelp(Me.txtPurchaseprice, False)
        Me.txtPurchaseprice.Size = New System.Drawing.Size(94, 25)
        Me.txtPurchaseprice.TabIndex = 8
        Me.txtPurchaseprice.Tag = "A"
        Me.txtPurchaseprice.Text = "0"
        Me.txtPurchaseprice.Visible = False
        '
        'txtSalesprice
        '
        Me.txtSalesprice.Location = New System.Drawing.Point(113, 240)
        Me.txtSalesprice.Margin = New System.Windows.Forms.Padding(5)
        Me.txtSalesprice.Name = "txtSalesprice"
        Me.HelpProvider1.SetShowHelp(Me.txtSalesprice, False)
        Me.txtSalesprice.Size = New System.Drawing.Size(146, 25)
        Me.txtSalesprice.TabIndex = 2
        Me.txtSalesprice.Tag = "A"
        Me.txtSalesprice.Text = "0"
        Me.txtSalesprice.Visible = False
        '
        'txtItemname
        '
        Me.txtItemname.Location = New System.Drawing.Point(347, 32)
        Me.txtItemname.Margin = New System.Windows.Forms.Padding(5)
        Me.txtItemname.Name = "txtItemname"
        Me.txtItemname.Size = New System.Drawing.Size(146, 25)
        Me.txtItemname.TabIndex = 3
        Me.txtItemname.Tag = "A"
        '
        'cmbItemcode
        '
        Me.cmbItemcode.AllowDrop = True
        Me.cmbItemcode.FormattingEnabled = True
        Me.cmbItemcode.Location = New System.Drawing.Point(107, 39)
        Me.cmbItemcode.Margin = New System.Windows.Forms.Padding(5)
        Me.cmbItemcode.Name = "cmbItemcode"
        Me.cmbItemcode.Size = New System.Drawing.Size(68, 25)
        Me.cmbItemcode.TabIndex = 0
        Me.cmbItemcode.Tag = "A"
        '
        'lblsrate
        '
        Me.lblsrate.AutoSize = True
        Me.lblsrate.BackColor = System.Drawing.Color.Transparent
        Me.lblsrate.Location = New System.Drawing.Point(19, 243)
        Me.lblsrate.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblsrate.Name = "lblsrate"
        Me.lblsrate.Size = New System.Drawing.Size(92, 17)
        Me.lblsrate.TabIndex = 23
        Me.lblsrate.Text = "Selling Price :"
        Me.lblsrate.Visible = False
        '
        'lblitemname
        '
        Me.lblitemname.AutoSize = True
        Me.lblitemname.BackColor = System.Drawing.Color.Transparent
        Me.lblitemname.Location = New System.Drawing.Point(10, 99)
        Me.lblitemname.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblitemname.Name = "lblitemname"
        Me.lblitemname.Size = New System.Drawing.Size(97, 17)
        Me.lblitemname.TabIndex = 20
        Me.lblitemname.Text = "Sub Category :"
        '
        'lblitemcode
        '
        Me.lblitemcode.AutoSize = True
        Me.lblitemcode.BackColor = System.Drawing.Color.Transparent
        Me.lblitemcode.Location = New System.Drawing.Point(29, 40)
        Me.lblitemcode.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblitemcode.Name = "lblitemcode"
        Me.lblitemcode.Size = New System.Drawing.Size(78, 17)
        Me.lblitemcode.TabIndex = 19
        Me.lblitemcode.Text = "Item Code :"
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(113, 268)
        Me.txtTax.Margin = New System.Windows.Forms.Padding(5)
        Me.txtTax.Name = "txtTax"
        Me.HelpProvider1.SetShowHelp(Me.txtTax, False)
        Me.txtTax.Size = New System.Drawing.Size(146, 25)
        Me.txtTax.TabIndex = 3
        Me.txtTax.Tag = "A"
        Me.txtTax.Text = "0"
        Me.txtTax.Visible = False
        '
        'dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.ColCategory, Me.ColSubCategory, Me.colitemcode, Me.colitem, Me.colpprice, Me.colsprice, Me.colTax, Me.Column1, Me.Column2, Me.Column3, Me.colhsn})
        Me.dgv.Location = New System.Drawing.Point(4, 130)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(899, 337)
        Me.dgv.TabIndex = 9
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
        'ColCategory
        '
        Me.ColCategory.HeaderText = "Category"
        Me.ColCategory.Name = "ColCategory"
        Me.ColCategory.ReadOnly = True
        Me.ColCategory.Width = 150
        '
        'ColSubCategory
        '
        Me.ColSubCategory.HeaderText = "SubCategory"
        Me.ColSubCategory.Name = "ColSubCategory"
        Me.ColSubCategory.ReadOnly = True
        Me.ColSubCategory.Width = 150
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
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colpprice.DefaultCellStyle = DataGridViewCellStyle1
        Me.colpprice.FillWeight = 8.439406!
        Me.colpprice.HeaderText = "P_Price"
        Me.colpprice.Name = "colpprice"
        Me.colpprice.ReadOnly = True
        Me.colpprice.Visible = False
        '
        'colsprice
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colsprice.DefaultCellStyle = DataGridViewCellStyle2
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
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'colhsn
        '
        Me.colhsn.HeaderText = "HSN"
        Me.colhsn.Name = "colhsn"
        Me.colhsn.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(4, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Spares Master Entry"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 0.1388516!
        Me.DataGridViewTextBoxColumn1.HeaderText = "ItemCode"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 107
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 1.073598!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Item Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 106
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn3.FillWeight = 8.439406!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Purchase Price"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 106
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn4.FillWeight = 66.482!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Selling Price"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 107
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn5.FillWeight = 523.8578!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Tax Per"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 106
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.optSubCat)
        Me.GroupBox1.Controls.Add(Me.optCat)
        Me.GroupBox1.Controls.Add(Me.optItem)
        Me.GroupBox1.Controls.Add(Me.txtItemGroup)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Green
        Me.GroupBox1.Location = New System.Drawing.Point(568, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(335, 75)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Searching Index"
        '
        'optSubCat
        '
        Me.optSubCat.AutoSize = True
        Me.optSubCat.Location = New System.Drawing.Point(120, 18)
        Me.optSubCat.Name = "optSubCat"
        Me.optSubCat.Size = New System.Drawing.Size(125, 21)
        Me.optSubCat.TabIndex = 3
        Me.optSubCat.TabStop = True
        Me.optSubCat.Text = "By SubCategory"
        Me.optSubCat.UseVisualStyleBackColor = True
        '
        'optCat
        '
        Me.optCat.AutoSize = True
        Me.optCat.Location = New System.Drawing.Point(12, 18)
        Me.optCat.Name = "optCat"
        Me.optCat.Size = New System.Drawing.Size(102, 21)
        Me.optCat.TabIndex = 2
        Me.optCat.TabStop = True
        Me.optCat.Text = "By Category"
        Me.optCat.UseVisualStyleBackColor = True
        '
        'optItem
        '
        Me.optItem.AutoSize = True
        Me.optItem.Location = New System.Drawing.Point(251, 18)
        Me.optItem.Name = "optItem"
        Me.optItem.Size = New System.Drawing.Size(75, 21)
        Me.optItem.TabIndex = 1
        Me.optItem.TabStop = True
        Me.optItem.Text = "By Item"
        Me.optItem.UseVisualStyleBackColor = True
        '
        'txtItemGroup
        '
        Me.txtItemGroup.Location = New System.Drawing.Point(13, 46)
        Me.txtItemGroup.Name = "txtItemGroup"
        Me.txtItemGroup.Size = New System.Drawing.Size(311, 25)
        Me.txtItemGroup.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(561, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(344, 14)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "* Click Select Corresponding to the record to Modify/Remove"
        Me.Label9.Visible = False
        '
        'bntclear
        '
        Me.bntclear.BackgroundImage = CType(resources.GetObject("bntclear.BackgroundImage"), System.Drawing.Image)
        Me.bntclear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntclear.Location = New System.Drawing.Point(494, 99)
        Me.bntclear.Margin = New System.Windows.Forms.Padding(5)
        Me.bntclear.Name = "bntclear"
        Me.bntclear.Size = New System.Drawing.Size(75, 26)
        Me.bntclear.TabIndex = 7
        Me.bntclear.Text = "Refresh"
        Me.bntclear.UseVisualStyleBackColor = True
        '
        'bntDelete
        '
        Me.bntDelete.BackgroundImage = CType(resources.GetObject("bntDelete.BackgroundImage"), System.Drawing.Image)
        Me.bntDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntDelete.Location = New System.Drawing.Point(418, 99)
        Me.bntDelete.Margin = New System.Windows.Forms.Padding(5)
        Me.bntDelete.Name = "bntDelete"
        Me.bntDelete.Size = New System.Drawing.Size(75, 26)
        Me.bntDelete.TabIndex = 6
        Me.bntDelete.Text = "Remove"
        Me.bntDelete.UseVisualStyleBackColor = True
        '
        'bntModify
        '
        Me.bntModify.BackgroundImage = CType(resources.GetObject("bntModify.BackgroundImage"), System.Drawing.Image)
        Me.bntModify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntModify.Location = New System.Drawing.Point(342, 99)
        Me.bntModify.Margin = New System.Windows.Forms.Padding(5)
        Me.bntModify.Name = "bntModify"
        Me.bntModify.Size = New System.Drawing.Size(75, 26)
        Me.bntModify.TabIndex = 5
        Me.bntModify.Text = "Modify"
        Me.bntModify.UseVisualStyleBackColor = True
        '
        'bntAdd
        '
        Me.bntAdd.BackgroundImage = CType(resources.GetObject("bntAdd.BackgroundImage"), System.Drawing.Image)
        Me.bntAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntAdd.Location = New System.Drawing.Point(266, 99)
        Me.bntAdd.Margin = New System.Windows.Forms.Padding(5)
        Me.bntAdd.Name = "bntAdd"
        Me.bntAdd.Size = New System.Drawing.Size(75, 26)
        Me.bntAdd.TabIndex = 4
        Me.bntAdd.Text = "Enter"
        Me.bntAdd.UseVisualStyleBackColor = True
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(107, 68)
        Me.txtCategory.Margin = New System.Windows.Forms.Padding(5)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(146, 25)
        Me.txtCategory.TabIndex = 1
        Me.txtCategory.Tag = "A"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(264, 35)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 83
        Me.Label2.Text = "Item Name :"
        '
        'txtSubCategory
        '
        Me.txtSubCategory.Location = New System.Drawing.Point(107, 96)
        Me.txtSubCategory.Margin = New System.Windows.Forms.Padding(5)
        Me.txtSubCategory.Name = "txtSubCategory"
        Me.txtSubCategory.Size = New System.Drawing.Size(146, 25)
        Me.txtSubCategory.TabIndex = 2
        Me.txtSubCategory.Tag = "A"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(35, 71)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 17)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "Category :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(267, 69)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 18)
        Me.Label20.TabIndex = 224
        Me.Label20.Text = "HSN Code :"
        '
        'txthsn
        '
        Me.txthsn.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txthsn.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txthsn.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthsn.Location = New System.Drawing.Point(347, 66)
        Me.txthsn.Name = "txthsn"
        Me.txthsn.Size = New System.Drawing.Size(146, 26)
        Me.txthsn.TabIndex = 223
        '
        'btngstmodi
        '
        Me.btngstmodi.BackColor = System.Drawing.SystemColors.Control
        Me.btngstmodi.Location = New System.Drawing.Point(806, 103)
        Me.btngstmodi.Name = "btngstmodi"
        Me.btngstmodi.Size = New System.Drawing.Size(97, 28)
        Me.btngstmodi.TabIndex = 226
        Me.btngstmodi.Text = "Modify GST "
        Me.btngstmodi.UseVisualStyleBackColor = False
        '
        'btngst
        '
        Me.btngst.BackColor = System.Drawing.SystemColors.Control
        Me.btngst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btngst.Location = New System.Drawing.Point(728, 102)
        Me.btngst.Name = "btngst"
        Me.btngst.Size = New System.Drawing.Size(72, 28)
        Me.btngst.TabIndex = 225
        Me.btngst.Text = "Add GST"
        Me.btngst.UseVisualStyleBackColor = False
        '
        'sparesmaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(909, 467)
        Me.Controls.Add(Me.btngstmodi)
        Me.Controls.Add(Me.btngst)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txthsn)
        Me.Controls.Add(Me.txtSubCategory)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.bntclear)
        Me.Controls.Add(Me.txtTax)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPurchaseprice)
        Me.Controls.Add(Me.txtSalesprice)
        Me.Controls.Add(Me.txtItemname)
        Me.Controls.Add(Me.cmbItemcode)
        Me.Controls.Add(Me.lblsrate)
        Me.Controls.Add(Me.lblitemname)
        Me.Controls.Add(Me.lblitemcode)
        Me.Controls.Add(Me.bntDelete)
        Me.Controls.Add(Me.bntModify)
        Me.Controls.Add(Me.bntAdd)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "sparesmaster"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "0"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPurchaseprice As System.Windows.Forms.TextBox
    Friend WithEvents txtSalesprice As System.Windows.Forms.TextBox
    Friend WithEvents txtItemname As System.Windows.Forms.TextBox
    Friend WithEvents cmbItemcode As System.Windows.Forms.ComboBox
    Friend WithEvents lblsrate As System.Windows.Forms.Label
    Friend WithEvents lblitemname As System.Windows.Forms.Label
    Friend WithEvents lblitemcode As System.Windows.Forms.Label
    Friend WithEvents bntDelete As System.Windows.Forms.Button
    Friend WithEvents bntModify As System.Windows.Forms.Button
    Friend WithEvents bntAdd As System.Windows.Forms.Button
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents bntclear As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtItemGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSubCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optSubCat As System.Windows.Forms.RadioButton
    Friend WithEvents optCat As System.Windows.Forms.RadioButton
    Friend WithEvents optItem As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txthsn As System.Windows.Forms.TextBox
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSubCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitemcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colitem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colhsn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btngstmodi As System.Windows.Forms.Button
    Friend WithEvents btngst As System.Windows.Forms.Button
End Class
