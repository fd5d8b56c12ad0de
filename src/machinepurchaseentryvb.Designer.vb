Partial Class machinepurchaseentryvb
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(machinepurchaseentryvb))
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtcno = New System.Windows.Forms.TextBox()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTAmt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colItemSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colManufacturar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltaxamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colchoice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colstate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMachineCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCGSTp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcgstamtp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSGSTp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsgstamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtGtotal = New System.Windows.Forms.TextBox()
        Me.txtNetTax = New System.Windows.Forms.TextBox()
        Me.txtdiscount = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txttax = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtsgstp = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtcgst = New System.Windows.Forms.TextBox()
        Me.txtsgst = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.txtStax = New System.Windows.Forms.TextBox()
        Me.txtSPrice = New System.Windows.Forms.TextBox()
        Me.txtPPrice = New System.Windows.Forms.TextBox()
        Me.cbomodel = New System.Windows.Forms.ComboBox()
        Me.cbocompany = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSalesman = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDistributer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtppDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPNo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtBillAmt = New System.Windows.Forms.TextBox()
        Me.dtpcdate = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cbobranch = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cboaccno = New System.Windows.Forms.ComboBox()
        Me.cbobank = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtBAmt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPAmt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtchamt = New System.Windows.Forms.TextBox()
        Me.txtcreditlimit = New System.Windows.Forms.TextBox()
        Me.btnPurchase = New System.Windows.Forms.Button()
        Me.btnmodify = New System.Windows.Forms.Button()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtcbal = New System.Windows.Forms.TextBox()
        Me.txtbank = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dtpchdate = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtoldbalance = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbchoice = New System.Windows.Forms.ComboBox()
        Me.txtFright = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtcashbal = New System.Windows.Forms.TextBox()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.txtmodpamt = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.txtcheque = New System.Windows.Forms.TextBox()
        Me.txtoeid = New System.Windows.Forms.TextBox()
        Me.txtmodchamt = New System.Windows.Forms.TextBox()
        Me.txtmodacno = New System.Windows.Forms.TextBox()
        Me.txtNetAmt = New System.Windows.Forms.TextBox()
        Me.txtTIN = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lblMachineID = New System.Windows.Forms.Label()
        Me.cmbstate = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtgst = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txttsgst = New System.Windows.Forms.TextBox()
        Me.txttcgst = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtst_code = New System.Windows.Forms.TextBox()
        Me.cmbadv = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.chkSecond = New System.Windows.Forms.CheckBox()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(421, 321)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 17)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Amt :"
        Me.Label16.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(6, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(222, 24)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Machine Purchase Entry"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(428, 298)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 17)
        Me.Label14.TabIndex = 88
        Me.Label14.Text = "No :"
        Me.Label14.Visible = False
        '
        'txtcno
        '
        Me.txtcno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcno.Location = New System.Drawing.Point(95, 89)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.Size = New System.Drawing.Size(112, 25)
        Me.txtcno.TabIndex = 98
        '
        'txtplace
        '
        Me.txtplace.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtplace.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtplace.Location = New System.Drawing.Point(100, 99)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(180, 25)
        Me.txtplace.TabIndex = 96
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(-4, 103)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 17)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "Place/Address :"
        '
        'txtTAmt
        '
        Me.txtTAmt.Location = New System.Drawing.Point(89, 423)
        Me.txtTAmt.Name = "txtTAmt"
        Me.txtTAmt.ReadOnly = True
        Me.txtTAmt.Size = New System.Drawing.Size(129, 25)
        Me.txtTAmt.TabIndex = 90
        Me.txtTAmt.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(21, 426)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 17)
        Me.Label10.TabIndex = 87
        Me.Label10.Text = "Net Amt :"
        '
        'dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnRemove, Me.colItemSlno, Me.colManufacturar, Me.col, Me.colSlno, Me.colPrice, Me.coltaxamt, Me.colchoice, Me.colstate, Me.colSprice, Me.colStax, Me.colMachineCode, Me.colCGSTp, Me.colcgstamtp, Me.colSGSTp, Me.colsgstamt, Me.colCGST, Me.colSGST})
        Me.dgv.Location = New System.Drawing.Point(1, 183)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(902, 190)
        Me.dgv.TabIndex = 86
        '
        'btnRemove
        '
        Me.btnRemove.DataPropertyName = "btnRemove"
        Me.btnRemove.FillWeight = 0.275598!
        Me.btnRemove.HeaderText = ""
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.ReadOnly = True
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseColumnTextForButtonValue = True
        Me.btnRemove.Width = 80
        '
        'colItemSlno
        '
        Me.colItemSlno.DataPropertyName = "colItemSlno"
        Me.colItemSlno.FillWeight = 0.06717703!
        Me.colItemSlno.HeaderText = "Slno"
        Me.colItemSlno.Name = "colItemSlno"
        Me.colItemSlno.ReadOnly = True
        Me.colItemSlno.Width = 50
        '
        'colManufacturar
        '
        Me.colManufacturar.FillWeight = 3.403923!
        Me.colManufacturar.HeaderText = "Make"
        Me.colManufacturar.Name = "colManufacturar"
        Me.colManufacturar.ReadOnly = True
        Me.colManufacturar.Width = 200
        '
        'col
        '
        Me.col.FillWeight = 21.97848!
        Me.col.HeaderText = "Model"
        Me.col.Name = "col"
        Me.col.ReadOnly = True
        Me.col.Width = 200
        '
        'colSlno
        '
        Me.colSlno.FillWeight = 143.9514!
        Me.colSlno.HeaderText = "MeSlNo"
        Me.colSlno.Name = "colSlno"
        Me.colSlno.ReadOnly = True
        Me.colSlno.Width = 200
        '
        'colPrice
        '
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle7
        Me.colPrice.FillWeight = 174.9935!
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.ReadOnly = True
        Me.colPrice.Width = 120
        '
        'coltaxamt
        '
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.coltaxamt.DefaultCellStyle = DataGridViewCellStyle8
        Me.coltaxamt.FillWeight = 355.33!
        Me.coltaxamt.HeaderText = "TaxAmount"
        Me.coltaxamt.Name = "coltaxamt"
        Me.coltaxamt.ReadOnly = True
        Me.coltaxamt.Width = 120
        '
        'colchoice
        '
        Me.colchoice.HeaderText = "Choice"
        Me.colchoice.Name = "colchoice"
        Me.colchoice.ReadOnly = True
        '
        'colstate
        '
        Me.colstate.HeaderText = "State"
        Me.colstate.Name = "colstate"
        Me.colstate.ReadOnly = True
        '
        'colSprice
        '
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.colSprice.DefaultCellStyle = DataGridViewCellStyle9
        Me.colSprice.HeaderText = "Selling price"
        Me.colSprice.Name = "colSprice"
        Me.colSprice.ReadOnly = True
        '
        'colStax
        '
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.colStax.DefaultCellStyle = DataGridViewCellStyle10
        Me.colStax.HeaderText = "Sales Tax"
        Me.colStax.Name = "colStax"
        Me.colStax.ReadOnly = True
        '
        'colMachineCode
        '
        Me.colMachineCode.HeaderText = "colMachineCode"
        Me.colMachineCode.Name = "colMachineCode"
        Me.colMachineCode.ReadOnly = True
        '
        'colCGSTp
        '
        Me.colCGSTp.HeaderText = "P CGST %"
        Me.colCGSTp.Name = "colCGSTp"
        Me.colCGSTp.ReadOnly = True
        Me.colCGSTp.Visible = False
        '
        'colcgstamtp
        '
        Me.colcgstamtp.HeaderText = "P CGST Amt"
        Me.colcgstamtp.Name = "colcgstamtp"
        Me.colcgstamtp.ReadOnly = True
        Me.colcgstamtp.Visible = False
        '
        'colSGSTp
        '
        Me.colSGSTp.HeaderText = "P SGST %"
        Me.colSGSTp.Name = "colSGSTp"
        Me.colSGSTp.ReadOnly = True
        Me.colSGSTp.Visible = False
        '
        'colsgstamt
        '
        Me.colsgstamt.HeaderText = "P SGST Amt"
        Me.colsgstamt.Name = "colsgstamt"
        Me.colsgstamt.ReadOnly = True
        Me.colsgstamt.Visible = False
        '
        'colCGST
        '
        Me.colCGST.HeaderText = "S CGST %"
        Me.colCGST.Name = "colCGST"
        Me.colCGST.ReadOnly = True
        Me.colCGST.Visible = False
        '
        'colSGST
        '
        Me.colSGST.HeaderText = "S SGST %"
        Me.colSGST.Name = "colSGST"
        Me.colSGST.ReadOnly = True
        Me.colSGST.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btnsearch)
        Me.GroupBox2.Controls.Add(Me.txtsearch)
        Me.GroupBox2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Green
        Me.GroupBox2.Location = New System.Drawing.Point(560, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(188, 55)
        Me.GroupBox2.TabIndex = 108
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search by PNO to Modify"
        '
        'btnsearch
        '
        Me.btnsearch.BackgroundImage = CType(resources.GetObject("btnsearch.BackgroundImage"), System.Drawing.Image)
        Me.btnsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsearch.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnsearch.Location = New System.Drawing.Point(110, 22)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(74, 32)
        Me.btnsearch.TabIndex = 134
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'txtsearch
        '
        Me.txtsearch.Location = New System.Drawing.Point(5, 23)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(102, 26)
        Me.txtsearch.TabIndex = 71
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "SL No"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 136
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(242, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(105, 19)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Grand Total :"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 136
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Manufacturar"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 136
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn5.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 136
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "TaxAmount"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 129
        '
        'txtGtotal
        '
        Me.txtGtotal.BackColor = System.Drawing.SystemColors.Control
        Me.txtGtotal.ForeColor = System.Drawing.Color.Black
        Me.txtGtotal.Location = New System.Drawing.Point(241, 130)
        Me.txtGtotal.Name = "txtGtotal"
        Me.txtGtotal.ReadOnly = True
        Me.txtGtotal.Size = New System.Drawing.Size(129, 25)
        Me.txtGtotal.TabIndex = 107
        Me.txtGtotal.Visible = False
        '
        'txtNetTax
        '
        Me.txtNetTax.Location = New System.Drawing.Point(181, 449)
        Me.txtNetTax.Name = "txtNetTax"
        Me.txtNetTax.ReadOnly = True
        Me.txtNetTax.Size = New System.Drawing.Size(37, 25)
        Me.txtNetTax.TabIndex = 105
        '
        'txtdiscount
        '
        Me.txtdiscount.Location = New System.Drawing.Point(89, 474)
        Me.txtdiscount.Name = "txtdiscount"
        Me.txtdiscount.Size = New System.Drawing.Size(129, 25)
        Me.txtdiscount.TabIndex = 103
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(17, 478)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 17)
        Me.Label17.TabIndex = 102
        Me.Label17.Text = "Discount :"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "colItemSlno"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item Slno"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 136
        '
        'txttax
        '
        Me.txttax.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.txttax.Location = New System.Drawing.Point(567, 23)
        Me.txttax.Name = "txttax"
        Me.txttax.Size = New System.Drawing.Size(126, 26)
        Me.txttax.TabIndex = 132
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.txtsgstp)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.txtcgst)
        Me.Panel1.Controls.Add(Me.txtsgst)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtQty)
        Me.Panel1.Controls.Add(Me.txtStax)
        Me.Panel1.Controls.Add(Me.txtSPrice)
        Me.Panel1.Controls.Add(Me.txtPPrice)
        Me.Panel1.Controls.Add(Me.cbomodel)
        Me.Panel1.Controls.Add(Me.cbocompany)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.txttax)
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(2, 129)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(902, 49)
        Me.Panel1.TabIndex = 85
        '
        'txtsgstp
        '
        Me.txtsgstp.Location = New System.Drawing.Point(568, 25)
        Me.txtsgstp.Name = "txtsgstp"
        Me.txtsgstp.Size = New System.Drawing.Size(55, 25)
        Me.txtsgstp.TabIndex = 253
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(570, 5)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(59, 17)
        Me.Label53.TabIndex = 254
        Me.Label53.Text = "P SGST :"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(628, 25)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(65, 25)
        Me.TextBox1.TabIndex = 251
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(626, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 17)
        Me.Label18.TabIndex = 252
        Me.Label18.Text = "S Price"
        '
        'txtcgst
        '
        Me.txtcgst.Location = New System.Drawing.Point(756, 23)
        Me.txtcgst.Name = "txtcgst"
        Me.txtcgst.Size = New System.Drawing.Size(49, 25)
        Me.txtcgst.TabIndex = 250
        '
        'txtsgst
        '
        Me.txtsgst.Location = New System.Drawing.Point(808, 23)
        Me.txtsgst.Name = "txtsgst"
        Me.txtsgst.Size = New System.Drawing.Size(40, 25)
        Me.txtsgst.TabIndex = 248
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(804, 4)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 17)
        Me.Label27.TabIndex = 249
        Me.Label27.Text = "SGST :"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(752, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 17)
        Me.Label31.TabIndex = 247
        Me.Label31.Text = "CGST:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.Label9.Location = New System.Drawing.Point(411, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 19)
        Me.Label9.TabIndex = 144
        Me.Label9.Text = "Qty"
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.txtQty.Location = New System.Drawing.Point(403, 22)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(105, 26)
        Me.txtQty.TabIndex = 143
        '
        'txtStax
        '
        Me.txtStax.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.txtStax.Location = New System.Drawing.Point(756, 23)
        Me.txtStax.Name = "txtStax"
        Me.txtStax.Size = New System.Drawing.Size(88, 26)
        Me.txtStax.TabIndex = 141
        '
        'txtSPrice
        '
        Me.txtSPrice.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.txtSPrice.Location = New System.Drawing.Point(699, 23)
        Me.txtSPrice.Name = "txtSPrice"
        Me.txtSPrice.Size = New System.Drawing.Size(55, 26)
        Me.txtSPrice.TabIndex = 138
        '
        'txtPPrice
        '
        Me.txtPPrice.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.txtPPrice.Location = New System.Drawing.Point(507, 24)
        Me.txtPPrice.Name = "txtPPrice"
        Me.txtPPrice.Size = New System.Drawing.Size(59, 26)
        Me.txtPPrice.TabIndex = 137
        '
        'cbomodel
        '
        Me.cbomodel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbomodel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbomodel.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.cbomodel.FormattingEnabled = True
        Me.cbomodel.Location = New System.Drawing.Point(217, 22)
        Me.cbomodel.Name = "cbomodel"
        Me.cbomodel.Size = New System.Drawing.Size(185, 27)
        Me.cbomodel.TabIndex = 136
        '
        'cbocompany
        '
        Me.cbocompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocompany.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.cbocompany.FormattingEnabled = True
        Me.cbocompany.Location = New System.Drawing.Point(4, 22)
        Me.cbocompany.Name = "cbocompany"
        Me.cbocompany.Size = New System.Drawing.Size(209, 27)
        Me.cbocompany.TabIndex = 135
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.Label29.Location = New System.Drawing.Point(671, 5)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 19)
        Me.Label29.TabIndex = 140
        Me.Label29.Text = "S Price"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.Label30.Location = New System.Drawing.Point(504, 4)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 19)
        Me.Label30.TabIndex = 139
        Me.Label30.Text = "P Price"
        '
        'btnAdd
        '
        Me.btnAdd.BackgroundImage = CType(resources.GetObject("btnAdd.BackgroundImage"), System.Drawing.Image)
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdd.Location = New System.Drawing.Point(852, 24)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(49, 23)
        Me.btnAdd.TabIndex = 17
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.Label8.Location = New System.Drawing.Point(213, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 19)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Model"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.Label7.Location = New System.Drawing.Point(5, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 19)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Make"
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtRemarks.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtRemarks.Location = New System.Drawing.Point(405, 99)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(151, 25)
        Me.txtRemarks.TabIndex = 84
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(333, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "Remarks :"
        '
        'txtSalesman
        '
        Me.txtSalesman.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSalesman.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSalesman.Location = New System.Drawing.Point(405, 74)
        Me.txtSalesman.Name = "txtSalesman"
        Me.txtSalesman.Size = New System.Drawing.Size(151, 25)
        Me.txtSalesman.TabIndex = 82
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(284, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 17)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "Mode of Delivery :"
        '
        'txtDistributer
        '
        Me.txtDistributer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtDistributer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtDistributer.Location = New System.Drawing.Point(100, 75)
        Me.txtDistributer.Name = "txtDistributer"
        Me.txtDistributer.Size = New System.Drawing.Size(180, 25)
        Me.txtDistributer.TabIndex = 80
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(15, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(183, 17)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Distributer / Manufacturer :"
        '
        'dtppDate
        '
        Me.dtppDate.Location = New System.Drawing.Point(405, 25)
        Me.dtppDate.Name = "dtppDate"
        Me.dtppDate.Size = New System.Drawing.Size(105, 25)
        Me.dtppDate.TabIndex = 78
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(278, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 17)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = " Date of Purchase :"
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.Location = New System.Drawing.Point(100, 50)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(102, 25)
        Me.txtInvoiceNo.TabIndex = 76
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(39, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Bill No :"
        '
        'lblPNo
        '
        Me.lblPNo.AutoSize = True
        Me.lblPNo.BackColor = System.Drawing.Color.Transparent
        Me.lblPNo.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPNo.Location = New System.Drawing.Point(107, 29)
        Me.lblPNo.Name = "lblPNo"
        Me.lblPNo.Size = New System.Drawing.Size(35, 17)
        Me.lblPNo.TabIndex = 74
        Me.lblPNo.Text = "pno"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(53, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 19)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "PNo :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.txtBillAmt)
        Me.GroupBox3.Controls.Add(Me.dtpcdate)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.cbobranch)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.cboaccno)
        Me.GroupBox3.Controls.Add(Me.cbobank)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.txtBAmt)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtPAmt)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtchamt)
        Me.GroupBox3.Controls.Add(Me.txtcreditlimit)
        Me.GroupBox3.Controls.Add(Me.btnPurchase)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtcno)
        Me.GroupBox3.Controls.Add(Me.btnmodify)
        Me.GroupBox3.Controls.Add(Me.btnrefresh)
        Me.GroupBox3.Controls.Add(Me.txtGtotal)
        Me.GroupBox3.Location = New System.Drawing.Point(420, 377)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(481, 167)
        Me.GroupBox3.TabIndex = 98
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "                                                                                Payment Details"
        '
        'txtBillAmt
        '
        Me.txtBillAmt.BackColor = System.Drawing.Color.White
        Me.txtBillAmt.Enabled = False
        Me.txtBillAmt.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillAmt.ForeColor = System.Drawing.Color.Black
        Me.txtBillAmt.Location = New System.Drawing.Point(340, 21)
        Me.txtBillAmt.Name = "txtBillAmt"
        Me.txtBillAmt.Size = New System.Drawing.Size(131, 26)
        Me.txtBillAmt.TabIndex = 209
        '
        'dtpcdate
        '
        Me.dtpcdate.Location = New System.Drawing.Point(95, 139)
        Me.dtpcdate.Name = "dtpcdate"
        Me.dtpcdate.Size = New System.Drawing.Size(113, 25)
        Me.dtpcdate.TabIndex = 206
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(48, 143)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 17)
        Me.Label39.TabIndex = 205
        Me.Label39.Text = "Date :"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(46, 13)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 17)
        Me.Label33.TabIndex = 204
        Me.Label33.Text = "Bank :"
        '
        'cbobranch
        '
        Me.cbobranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobranch.FormattingEnabled = True
        Me.cbobranch.Location = New System.Drawing.Point(95, 37)
        Me.cbobranch.Name = "cbobranch"
        Me.cbobranch.Size = New System.Drawing.Size(112, 25)
        Me.cbobranch.TabIndex = 203
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(36, 40)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(57, 17)
        Me.Label34.TabIndex = 202
        Me.Label34.Text = "Branch:"
        '
        'cboaccno
        '
        Me.cboaccno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboaccno.FormattingEnabled = True
        Me.cboaccno.Location = New System.Drawing.Point(95, 63)
        Me.cboaccno.Name = "cboaccno"
        Me.cboaccno.Size = New System.Drawing.Size(112, 25)
        Me.cboaccno.TabIndex = 201
        '
        'cbobank
        '
        Me.cbobank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobank.FormattingEnabled = True
        Me.cbobank.Location = New System.Drawing.Point(95, 11)
        Me.cbobank.Name = "cbobank"
        Me.cbobank.Size = New System.Drawing.Size(112, 25)
        Me.cbobank.TabIndex = 200
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(9, 66)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(85, 17)
        Me.Label35.TabIndex = 199
        Me.Label35.Text = "Account No:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(28, 117)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 17)
        Me.Label36.TabIndex = 197
        Me.Label36.Text = "Amount :"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(9, 91)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(82, 17)
        Me.Label38.TabIndex = 195
        Me.Label38.Text = "Cheque No :"
        '
        'txtBAmt
        '
        Me.txtBAmt.Location = New System.Drawing.Point(340, 71)
        Me.txtBAmt.Name = "txtBAmt"
        Me.txtBAmt.ReadOnly = True
        Me.txtBAmt.Size = New System.Drawing.Size(131, 25)
        Me.txtBAmt.TabIndex = 115
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(220, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 17)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Balance Amount :"
        '
        'txtPAmt
        '
        Me.txtPAmt.Location = New System.Drawing.Point(340, 46)
        Me.txtPAmt.Name = "txtPAmt"
        Me.txtPAmt.Size = New System.Drawing.Size(131, 25)
        Me.txtPAmt.TabIndex = 113
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(244, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 17)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Paid amount :"
        '
        'txtchamt
        '
        Me.txtchamt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtchamt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtchamt.Location = New System.Drawing.Point(95, 114)
        Me.txtchamt.Name = "txtchamt"
        Me.txtchamt.Size = New System.Drawing.Size(112, 25)
        Me.txtchamt.TabIndex = 101
        '
        'txtcreditlimit
        '
        Me.txtcreditlimit.Location = New System.Drawing.Point(371, 140)
        Me.txtcreditlimit.Name = "txtcreditlimit"
        Me.txtcreditlimit.Size = New System.Drawing.Size(82, 25)
        Me.txtcreditlimit.TabIndex = 144
        Me.txtcreditlimit.Visible = False
        '
        'btnPurchase
        '
        Me.btnPurchase.BackgroundImage = CType(resources.GetObject("btnPurchase.BackgroundImage"), System.Drawing.Image)
        Me.btnPurchase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPurchase.Location = New System.Drawing.Point(256, 101)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(72, 24)
        Me.btnPurchase.TabIndex = 89
        Me.btnPurchase.Text = "&Purchase"
        Me.btnPurchase.UseVisualStyleBackColor = True
        '
        'btnmodify
        '
        Me.btnmodify.BackgroundImage = CType(resources.GetObject("btnmodify.BackgroundImage"), System.Drawing.Image)
        Me.btnmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodify.Location = New System.Drawing.Point(401, 101)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(72, 24)
        Me.btnmodify.TabIndex = 110
        Me.btnmodify.Text = "&Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'btnrefresh
        '
        Me.btnrefresh.BackgroundImage = CType(resources.GetObject("btnrefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnrefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrefresh.Location = New System.Drawing.Point(329, 101)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(72, 24)
        Me.btnrefresh.TabIndex = 109
        Me.btnrefresh.Text = "Re&fresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Green
        Me.Label40.Location = New System.Drawing.Point(231, 524)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(91, 19)
        Me.Label40.TabIndex = 208
        Me.Label40.Text = "Bank Balc :"
        '
        'txtcbal
        '
        Me.txtcbal.Location = New System.Drawing.Point(311, 521)
        Me.txtcbal.Name = "txtcbal"
        Me.txtcbal.ReadOnly = True
        Me.txtcbal.Size = New System.Drawing.Size(92, 25)
        Me.txtcbal.TabIndex = 207
        '
        'txtbank
        '
        Me.txtbank.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtbank.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtbank.Location = New System.Drawing.Point(468, 270)
        Me.txtbank.Name = "txtbank"
        Me.txtbank.Size = New System.Drawing.Size(141, 25)
        Me.txtbank.TabIndex = 117
        Me.txtbank.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(416, 271)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 17)
        Me.Label24.TabIndex = 116
        Me.Label24.Text = "Bank :"
        Me.Label24.Visible = False
        '
        'dtpchdate
        '
        Me.dtpchdate.Location = New System.Drawing.Point(468, 347)
        Me.dtpchdate.Name = "dtpchdate"
        Me.dtpchdate.Size = New System.Drawing.Size(141, 25)
        Me.dtpchdate.TabIndex = 111
        Me.dtpchdate.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(420, 351)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 17)
        Me.Label21.TabIndex = 102
        Me.Label21.Text = "Date :"
        Me.Label21.Visible = False
        '
        'txtoldbalance
        '
        Me.txtoldbalance.Location = New System.Drawing.Point(89, 384)
        Me.txtoldbalance.Name = "txtoldbalance"
        Me.txtoldbalance.ReadOnly = True
        Me.txtoldbalance.Size = New System.Drawing.Size(129, 25)
        Me.txtoldbalance.TabIndex = 110
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(-5, 383)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(106, 19)
        Me.Label23.TabIndex = 109
        Me.Label23.Text = "Old Balance :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label25.Location = New System.Drawing.Point(757, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(111, 17)
        Me.Label25.TabIndex = 137
        Me.Label25.Text = "ctrl+d=>Disount"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(558, 75)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 17)
        Me.Label26.TabIndex = 138
        Me.Label26.Text = "Brought From"
        '
        'cmbchoice
        '
        Me.cmbchoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbchoice.FormattingEnabled = True
        Me.cmbchoice.Items.AddRange(New Object() {"Local", "Other State"})
        Me.cmbchoice.Location = New System.Drawing.Point(560, 96)
        Me.cmbchoice.Name = "cmbchoice"
        Me.cmbchoice.Size = New System.Drawing.Size(108, 25)
        Me.cmbchoice.TabIndex = 139
        '
        'txtFright
        '
        Me.txtFright.Location = New System.Drawing.Point(89, 499)
        Me.txtFright.Name = "txtFright"
        Me.txtFright.Size = New System.Drawing.Size(129, 25)
        Me.txtFright.TabIndex = 143
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(26, 502)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 17)
        Me.Label28.TabIndex = 142
        Me.Label28.Text = "Freight :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Green
        Me.Label37.Location = New System.Drawing.Point(231, 498)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 19)
        Me.Label37.TabIndex = 206
        Me.Label37.Text = "Cash Balc :"
        '
        'txtcashbal
        '
        Me.txtcashbal.Location = New System.Drawing.Point(311, 496)
        Me.txtcashbal.Name = "txtcashbal"
        Me.txtcashbal.ReadOnly = True
        Me.txtcashbal.Size = New System.Drawing.Size(92, 25)
        Me.txtcashbal.TabIndex = 205
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(234, 2)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(142, 25)
        Me.txtfyear.TabIndex = 215
        Me.txtfyear.Visible = False
        '
        'txtmodpamt
        '
        Me.txtmodpamt.Location = New System.Drawing.Point(137, 323)
        Me.txtmodpamt.Name = "txtmodpamt"
        Me.txtmodpamt.Size = New System.Drawing.Size(41, 25)
        Me.txtmodpamt.TabIndex = 216
        Me.txtmodpamt.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ExpandablePanel1)
        Me.GroupBox1.Controls.Add(Me.rb4)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.rb3)
        Me.GroupBox1.Controls.Add(Me.rb2)
        Me.GroupBox1.Controls.Add(Me.rb1)
        Me.GroupBox1.Location = New System.Drawing.Point(223, 377)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(196, 115)
        Me.GroupBox1.TabIndex = 217
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mode of Payment"
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.AnimationTime = 500
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ExpandablePanel1.Controls.Add(Me.rb6)
        Me.ExpandablePanel1.Controls.Add(Me.rb5)
        Me.ExpandablePanel1.Location = New System.Drawing.Point(60, 64)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(122, 49)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 216
        Me.ExpandablePanel1.TitleHeight = 23
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "Select Anyone"
        '
        'rb6
        '
        Me.rb6.AutoSize = True
        Me.rb6.Location = New System.Drawing.Point(70, 26)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(55, 21)
        Me.rb6.TabIndex = 4
        Me.rb6.TabStop = True
        Me.rb6.Text = "Cash"
        Me.rb6.UseVisualStyleBackColor = True
        '
        'rb5
        '
        Me.rb5.AutoSize = True
        Me.rb5.Location = New System.Drawing.Point(1, 23)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(72, 21)
        Me.rb5.TabIndex = 3
        Me.rb5.TabStop = True
        Me.rb5.Text = "Cheque"
        Me.rb5.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(12, 63)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(56, 21)
        Me.rb4.TabIndex = 215
        Me.rb4.TabStop = True
        Me.rb4.Text = "Both"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(66, 19)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(105, 19)
        Me.Label32.TabIndex = 78
        Me.Label32.Text = "Through Bank"
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(137, 38)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(55, 21)
        Me.rb3.TabIndex = 2
        Me.rb3.TabStop = True
        Me.rb3.Text = "Cash"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(69, 38)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(72, 21)
        Me.rb2.TabIndex = 1
        Me.rb2.TabStop = True
        Me.rb2.Text = "Cheque"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(12, 38)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(55, 21)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Cash"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'txtcheque
        '
        Me.txtcheque.Location = New System.Drawing.Point(694, 305)
        Me.txtcheque.Name = "txtcheque"
        Me.txtcheque.Size = New System.Drawing.Size(44, 25)
        Me.txtcheque.TabIndex = 222
        Me.txtcheque.Visible = False
        '
        'txtoeid
        '
        Me.txtoeid.Location = New System.Drawing.Point(630, 305)
        Me.txtoeid.Name = "txtoeid"
        Me.txtoeid.Size = New System.Drawing.Size(57, 25)
        Me.txtoeid.TabIndex = 221
        Me.txtoeid.Visible = False
        '
        'txtmodchamt
        '
        Me.txtmodchamt.Location = New System.Drawing.Point(803, 305)
        Me.txtmodchamt.Name = "txtmodchamt"
        Me.txtmodchamt.Size = New System.Drawing.Size(36, 25)
        Me.txtmodchamt.TabIndex = 220
        Me.txtmodchamt.Visible = False
        '
        'txtmodacno
        '
        Me.txtmodacno.Location = New System.Drawing.Point(743, 305)
        Me.txtmodacno.Name = "txtmodacno"
        Me.txtmodacno.Size = New System.Drawing.Size(55, 25)
        Me.txtmodacno.TabIndex = 219
        Me.txtmodacno.Visible = False
        '
        'txtNetAmt
        '
        Me.txtNetAmt.Enabled = False
        Me.txtNetAmt.Location = New System.Drawing.Point(89, 424)
        Me.txtNetAmt.Name = "txtNetAmt"
        Me.txtNetAmt.Size = New System.Drawing.Size(129, 25)
        Me.txtNetAmt.TabIndex = 223
        '
        'txtTIN
        '
        Me.txtTIN.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTIN.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTIN.Location = New System.Drawing.Point(405, 49)
        Me.txtTIN.Name = "txtTIN"
        Me.txtTIN.Size = New System.Drawing.Size(152, 25)
        Me.txtTIN.TabIndex = 226
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(367, 54)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(39, 17)
        Me.Label43.TabIndex = 225
        Me.Label43.Text = "TIN :"
        '
        'lblMachineID
        '
        Me.lblMachineID.AutoSize = True
        Me.lblMachineID.BackColor = System.Drawing.Color.Transparent
        Me.lblMachineID.Font = New System.Drawing.Font("Cambria", 12.0!)
        Me.lblMachineID.Location = New System.Drawing.Point(829, 74)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(80, 19)
        Me.lblMachineID.TabIndex = 145
        Me.lblMachineID.Text = "dnt Delete"
        Me.lblMachineID.Visible = False
        '
        'cmbstate
        '
        Me.cmbstate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(778, 97)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(98, 25)
        Me.cmbstate.TabIndex = 303
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(775, 80)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(46, 17)
        Me.Label50.TabIndex = 302
        Me.Label50.Text = "State :"
        '
        'txtgst
        '
        Me.txtgst.Location = New System.Drawing.Point(674, 97)
        Me.txtgst.Name = "txtgst"
        Me.txtgst.Size = New System.Drawing.Size(99, 25)
        Me.txtgst.TabIndex = 300
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(671, 81)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(40, 17)
        Me.Label51.TabIndex = 301
        Me.Label51.Text = "GST :"
        '
        'txttsgst
        '
        Me.txttsgst.Location = New System.Drawing.Point(137, 448)
        Me.txttsgst.Name = "txttsgst"
        Me.txttsgst.ReadOnly = True
        Me.txttsgst.Size = New System.Drawing.Size(41, 25)
        Me.txttsgst.TabIndex = 306
        '
        'txttcgst
        '
        Me.txttcgst.Location = New System.Drawing.Point(89, 448)
        Me.txttcgst.Name = "txttcgst"
        Me.txttcgst.ReadOnly = True
        Me.txttcgst.Size = New System.Drawing.Size(44, 25)
        Me.txttcgst.TabIndex = 305
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(-4, 453)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(96, 17)
        Me.Label22.TabIndex = 304
        Me.Label22.Text = "Tax-CGST|S|I :"
        '
        'txtst_code
        '
        Me.txtst_code.Location = New System.Drawing.Point(522, 2)
        Me.txtst_code.Name = "txtst_code"
        Me.txtst_code.Size = New System.Drawing.Size(23, 25)
        Me.txtst_code.TabIndex = 307
        Me.txtst_code.Visible = False
        '
        'cmbadv
        '
        Me.cmbadv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbadv.FormattingEnabled = True
        Me.cmbadv.Items.AddRange(New Object() {"None", "Reverse Charges"})
        Me.cmbadv.Location = New System.Drawing.Point(649, 55)
        Me.cmbadv.Name = "cmbadv"
        Me.cmbadv.Size = New System.Drawing.Size(172, 25)
        Me.cmbadv.TabIndex = 309
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(562, 58)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(85, 17)
        Me.Label52.TabIndex = 310
        Me.Label52.Text = "Adv Settings"
        '
        'chkSecond
        '
        Me.chkSecond.AutoSize = True
        Me.chkSecond.Location = New System.Drawing.Point(760, 28)
        Me.chkSecond.Name = "chkSecond"
        Me.chkSecond.Size = New System.Drawing.Size(100, 21)
        Me.chkSecond.TabIndex = 311
        Me.chkSecond.Text = "Add Second"
        Me.chkSecond.UseVisualStyleBackColor = True
        '
        'machinepurchaseentryvb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(910, 547)
        Me.Controls.Add(Me.chkSecond)
        Me.Controls.Add(Me.cmbadv)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.txtst_code)
        Me.Controls.Add(Me.txttsgst)
        Me.Controls.Add(Me.txttcgst)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cmbstate)
        Me.Controls.Add(Me.lblMachineID)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.txtgst)
        Me.Controls.Add(Me.txtTIN)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtcbal)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.txtNetAmt)
        Me.Controls.Add(Me.txtcheque)
        Me.Controls.Add(Me.txtoeid)
        Me.Controls.Add(Me.txtmodchamt)
        Me.Controls.Add(Me.txtmodacno)
        Me.Controls.Add(Me.txtbank)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtmodpamt)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.txtcashbal)
        Me.Controls.Add(Me.dtpchdate)
        Me.Controls.Add(Me.txtFright)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.cmbchoice)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtoldbalance)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtplace)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtTAmt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtNetTax)
        Me.Controls.Add(Me.txtdiscount)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSalesman)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDistributer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtppDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv)
        Me.Font = New System.Drawing.Font("Cambria", 11.0!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "machinepurchaseentryvb"
        Me.Text = "Purchase Without MeSlNo"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
