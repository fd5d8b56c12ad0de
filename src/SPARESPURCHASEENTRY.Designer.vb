Partial Class SPARESPURCHASEENTRY
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SPARESPURCHASEENTRY))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtoldbalance = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDistributer = New System.Windows.Forms.TextBox
        Me.txtSalesman = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtBillAmt = New System.Windows.Forms.TextBox
        Me.dtpcdate = New System.Windows.Forms.DateTimePicker
        Me.Label22 = New System.Windows.Forms.Label
        Me.cbobranch = New System.Windows.Forms.ComboBox
        Me.txtBAmt = New System.Windows.Forms.TextBox
        Me.cboaccno = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtpaidamount = New System.Windows.Forms.TextBox
        Me.cbobank = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnPurchase = New System.Windows.Forms.Button
        Me.txtchamt = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtcno = New System.Windows.Forms.TextBox
        Me.txttotalamount = New System.Windows.Forms.TextBox
        Me.btnmodify = New System.Windows.Forms.Button
        Me.btnrefresh = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtcbal = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtppDate = New System.Windows.Forms.DateTimePicker
        Me.lblPNo = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTAmt = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtplace = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtNetTax = New System.Windows.Forms.TextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtdiscount = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtsearch = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnsearch = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtcgstp = New System.Windows.Forms.TextBox
        Me.txtsgstp = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.cmbSubcategory = New System.Windows.Forms.ComboBox
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtbcode = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txttax = New System.Windows.Forms.TextBox
        Me.txtSalesprice = New System.Windows.Forms.TextBox
        Me.lblsrate = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtQuantity = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbItemname = New System.Windows.Forms.ComboBox
        Me.txtup = New System.Windows.Forms.TextBox
        Me.bntAdd = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtSaletax = New System.Windows.Forms.TextBox
        Me.txtcgst = New System.Windows.Forms.TextBox
        Me.txtsgst = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.bntremove = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colitemcode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colitemname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colquantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colactualamount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coltaxamt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coltotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBcode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSprice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSaletax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coltax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCGST = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcgstamt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSGST = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colsgstamt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtmodpamt = New System.Windows.Forms.TextBox
        Me.txtfyear = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel
        Me.rb6 = New System.Windows.Forms.RadioButton
        Me.rb5 = New System.Windows.Forms.RadioButton
        Me.rb4 = New System.Windows.Forms.RadioButton
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtcheque = New System.Windows.Forms.TextBox
        Me.txtoeid = New System.Windows.Forms.TextBox
        Me.txtmodchamt = New System.Windows.Forms.TextBox
        Me.txtmodacno = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.txtcashbal = New System.Windows.Forms.TextBox
        Me.txtTIN = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtFrieght = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cmbstate = New System.Windows.Forms.ComboBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtgst = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtst_code = New System.Windows.Forms.TextBox
        Me.cmbadv = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.txtsgstt = New System.Windows.Forms.TextBox
        Me.txtcgstt = New System.Windows.Forms.TextBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "colItemSlno"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item Slno"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 136
        '
        'txtoldbalance
        '
        Me.txtoldbalance.Location = New System.Drawing.Point(94, 413)
        Me.txtoldbalance.Name = "txtoldbalance"
        Me.txtoldbalance.ReadOnly = True
        Me.txtoldbalance.Size = New System.Drawing.Size(80, 25)
        Me.txtoldbalance.TabIndex = 139
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(3, 416)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 17)
        Me.Label23.TabIndex = 138
        Me.Label23.Text = "Old Balance :"
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtRemarks.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtRemarks.Location = New System.Drawing.Point(402, 103)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(182, 25)
        Me.txtRemarks.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(278, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 17)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "Mode of Delivery :"
        '
        'txtDistributer
        '
        Me.txtDistributer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtDistributer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtDistributer.Location = New System.Drawing.Point(95, 78)
        Me.txtDistributer.Name = "txtDistributer"
        Me.txtDistributer.Size = New System.Drawing.Size(184, 25)
        Me.txtDistributer.TabIndex = 2
        '
        'txtSalesman
        '
        Me.txtSalesman.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSalesman.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSalesman.Location = New System.Drawing.Point(402, 77)
        Me.txtSalesman.Name = "txtSalesman"
        Me.txtSalesman.Size = New System.Drawing.Size(182, 25)
        Me.txtSalesman.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(330, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "Remarks :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.txtBillAmt)
        Me.GroupBox3.Controls.Add(Me.dtpcdate)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.cbobranch)
        Me.GroupBox3.Controls.Add(Me.txtBAmt)
        Me.GroupBox3.Controls.Add(Me.cboaccno)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtpaidamount)
        Me.GroupBox3.Controls.Add(Me.cbobank)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.btnPurchase)
        Me.GroupBox3.Controls.Add(Me.txtchamt)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.txtcno)
        Me.GroupBox3.Controls.Add(Me.txttotalamount)
        Me.GroupBox3.Controls.Add(Me.btnmodify)
        Me.GroupBox3.Controls.Add(Me.btnrefresh)
        Me.GroupBox3.Location = New System.Drawing.Point(373, 392)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(455, 174)
        Me.GroupBox3.TabIndex = 131
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "                                                      Payment Det" & _
            "ails"
        '
        'txtBillAmt
        '
        Me.txtBillAmt.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtBillAmt.Enabled = False
        Me.txtBillAmt.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillAmt.ForeColor = System.Drawing.Color.Red
        Me.txtBillAmt.Location = New System.Drawing.Point(318, 11)
        Me.txtBillAmt.Name = "txtBillAmt"
        Me.txtBillAmt.Size = New System.Drawing.Size(120, 26)
        Me.txtBillAmt.TabIndex = 243
        '
        'dtpcdate
        '
        Me.dtpcdate.Location = New System.Drawing.Point(92, 150)
        Me.dtpcdate.Name = "dtpcdate"
        Me.dtpcdate.Size = New System.Drawing.Size(112, 25)
        Me.dtpcdate.TabIndex = 233
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(5, -4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 17)
        Me.Label22.TabIndex = 109
        Me.Label22.Text = "Cheque Details "
        '
        'cbobranch
        '
        Me.cbobranch.FormattingEnabled = True
        Me.cbobranch.Location = New System.Drawing.Point(92, 42)
        Me.cbobranch.Name = "cbobranch"
        Me.cbobranch.Size = New System.Drawing.Size(112, 25)
        Me.cbobranch.TabIndex = 230
        '
        'txtBAmt
        '
        Me.txtBAmt.Location = New System.Drawing.Point(318, 63)
        Me.txtBAmt.Name = "txtBAmt"
        Me.txtBAmt.ReadOnly = True
        Me.txtBAmt.Size = New System.Drawing.Size(120, 25)
        Me.txtBAmt.TabIndex = 115
        '
        'cboaccno
        '
        Me.cboaccno.FormattingEnabled = True
        Me.cboaccno.Location = New System.Drawing.Point(92, 70)
        Me.cboaccno.Name = "cboaccno"
        Me.cboaccno.Size = New System.Drawing.Size(112, 25)
        Me.cboaccno.TabIndex = 228
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(201, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 17)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Balance Amount :"
        '
        'txtpaidamount
        '
        Me.txtpaidamount.Location = New System.Drawing.Point(318, 37)
        Me.txtpaidamount.Name = "txtpaidamount"
        Me.txtpaidamount.Size = New System.Drawing.Size(120, 25)
        Me.txtpaidamount.TabIndex = 113
        '
        'cbobank
        '
        Me.cbobank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobank.FormattingEnabled = True
        Me.cbobank.Location = New System.Drawing.Point(92, 13)
        Me.cbobank.Name = "cbobank"
        Me.cbobank.Size = New System.Drawing.Size(112, 25)
        Me.cbobank.TabIndex = 227
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(224, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 17)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Paid amount :"
        '
        'btnPurchase
        '
        Me.btnPurchase.BackgroundImage = CType(resources.GetObject("btnPurchase.BackgroundImage"), System.Drawing.Image)
        Me.btnPurchase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPurchase.Location = New System.Drawing.Point(218, 99)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(74, 25)
        Me.btnPurchase.TabIndex = 89
        Me.btnPurchase.Text = "&Purchase"
        Me.btnPurchase.UseVisualStyleBackColor = True
        '
        'txtchamt
        '
        Me.txtchamt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtchamt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtchamt.Location = New System.Drawing.Point(92, 122)
        Me.txtchamt.Name = "txtchamt"
        Me.txtchamt.Size = New System.Drawing.Size(112, 25)
        Me.txtchamt.TabIndex = 101
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(221, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(105, 19)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Grand Total :"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(44, 151)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 17)
        Me.Label39.TabIndex = 232
        Me.Label39.Text = "Date :"
        '
        'txtcno
        '
        Me.txtcno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcno.Location = New System.Drawing.Point(92, 98)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.Size = New System.Drawing.Size(112, 25)
        Me.txtcno.TabIndex = 98
        '
        'txttotalamount
        '
        Me.txttotalamount.BackColor = System.Drawing.SystemColors.Control
        Me.txttotalamount.ForeColor = System.Drawing.Color.Black
        Me.txttotalamount.Location = New System.Drawing.Point(318, 11)
        Me.txttotalamount.Name = "txttotalamount"
        Me.txttotalamount.ReadOnly = True
        Me.txttotalamount.Size = New System.Drawing.Size(118, 25)
        Me.txttotalamount.TabIndex = 107
        '
        'btnmodify
        '
        Me.btnmodify.BackgroundImage = CType(resources.GetObject("btnmodify.BackgroundImage"), System.Drawing.Image)
        Me.btnmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodify.Location = New System.Drawing.Point(366, 99)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(72, 25)
        Me.btnmodify.TabIndex = 110
        Me.btnmodify.Text = "&Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'btnrefresh
        '
        Me.btnrefresh.BackgroundImage = CType(resources.GetObject("btnrefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnrefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrefresh.Location = New System.Drawing.Point(293, 99)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(72, 25)
        Me.btnrefresh.TabIndex = 109
        Me.btnrefresh.Text = "Re&fresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(173, 548)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(74, 17)
        Me.Label40.TabIndex = 242
        Me.Label40.Text = "Bank Balc:"
        '
        'txtcbal
        '
        Me.txtcbal.Location = New System.Drawing.Point(246, 544)
        Me.txtcbal.Name = "txtcbal"
        Me.txtcbal.ReadOnly = True
        Me.txtcbal.Size = New System.Drawing.Size(120, 25)
        Me.txtcbal.TabIndex = 241
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 17)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Distributer :"
        '
        'dtppDate
        '
        Me.dtppDate.Location = New System.Drawing.Point(402, 26)
        Me.dtppDate.Name = "dtppDate"
        Me.dtppDate.Size = New System.Drawing.Size(123, 25)
        Me.dtppDate.TabIndex = 0
        '
        'lblPNo
        '
        Me.lblPNo.AutoSize = True
        Me.lblPNo.BackColor = System.Drawing.Color.Transparent
        Me.lblPNo.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPNo.Location = New System.Drawing.Point(100, 32)
        Me.lblPNo.Name = "lblPNo"
        Me.lblPNo.Size = New System.Drawing.Size(35, 17)
        Me.lblPNo.TabIndex = 113
        Me.lblPNo.Text = "pno"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(1, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 17)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Purchase No :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(295, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 17)
        Me.Label3.TabIndex = 116
        Me.Label3.Text = "Purchase Date :"
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.Location = New System.Drawing.Point(95, 52)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(105, 25)
        Me.txtInvoiceNo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(38, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Bill No :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(25, 441)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 17)
        Me.Label10.TabIndex = 126
        Me.Label10.Text = "Net Amt :"
        '
        'txtTAmt
        '
        Me.txtTAmt.Location = New System.Drawing.Point(94, 438)
        Me.txtTAmt.Name = "txtTAmt"
        Me.txtTAmt.ReadOnly = True
        Me.txtTAmt.Size = New System.Drawing.Size(80, 25)
        Me.txtTAmt.TabIndex = 127
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(2, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(212, 24)
        Me.Label15.TabIndex = 111
        Me.Label15.Text = "Spares  Purchase Entry"
        '
        'txtplace
        '
        Me.txtplace.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtplace.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtplace.Location = New System.Drawing.Point(95, 103)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(184, 25)
        Me.txtplace.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(47, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 17)
        Me.Label13.TabIndex = 128
        Me.Label13.Text = "Place :"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "TaxAmount"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 129
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn5.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 136
        '
        'txtNetTax
        '
        Me.txtNetTax.Location = New System.Drawing.Point(94, 490)
        Me.txtNetTax.Name = "txtNetTax"
        Me.txtNetTax.ReadOnly = True
        Me.txtNetTax.Size = New System.Drawing.Size(80, 25)
        Me.txtNetTax.TabIndex = 136
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(0, 494)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 17)
        Me.Label18.TabIndex = 135
        Me.Label18.Text = "Net Tax Amt :"
        '
        'txtdiscount
        '
        Me.txtdiscount.Location = New System.Drawing.Point(94, 516)
        Me.txtdiscount.Name = "txtdiscount"
        Me.txtdiscount.Size = New System.Drawing.Size(80, 25)
        Me.txtdiscount.TabIndex = 134
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(20, 518)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 17)
        Me.Label17.TabIndex = 133
        Me.Label17.Text = "Discount :"
        '
        'txtsearch
        '
        Me.txtsearch.Location = New System.Drawing.Point(5, 23)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(105, 25)
        Me.txtsearch.TabIndex = 71
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btnsearch)
        Me.GroupBox2.Controls.Add(Me.txtsearch)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(608, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(194, 59)
        Me.GroupBox2.TabIndex = 137
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search by PNO to Modify"
        '
        'btnsearch
        '
        Me.btnsearch.BackgroundImage = CType(resources.GetObject("btnsearch.BackgroundImage"), System.Drawing.Image)
        Me.btnsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnsearch.Location = New System.Drawing.Point(117, 23)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(65, 24)
        Me.btnsearch.TabIndex = 134
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "SL No"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 136
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Manufacturar"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 136
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 136
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.txtcgstp)
        Me.Panel2.Controls.Add(Me.txtsgstp)
        Me.Panel2.Controls.Add(Me.Label53)
        Me.Panel2.Controls.Add(Me.Label54)
        Me.Panel2.Controls.Add(Me.cmbSubcategory)
        Me.Panel2.Controls.Add(Me.cmbCategory)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.txtbcode)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txttax)
        Me.Panel2.Controls.Add(Me.txtSalesprice)
        Me.Panel2.Controls.Add(Me.lblsrate)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtQuantity)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.cmbItemname)
        Me.Panel2.Controls.Add(Me.txtup)
        Me.Panel2.Controls.Add(Me.bntAdd)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(6, 137)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(856, 49)
        Me.Panel2.TabIndex = 140
        '
        'txtcgstp
        '
        Me.txtcgstp.Location = New System.Drawing.Point(577, 23)
        Me.txtcgstp.Name = "txtcgstp"
        Me.txtcgstp.Size = New System.Drawing.Size(58, 25)
        Me.txtcgstp.TabIndex = 260
        '
        'txtsgstp
        '
        Me.txtsgstp.Location = New System.Drawing.Point(644, 23)
        Me.txtsgstp.Name = "txtsgstp"
        Me.txtsgstp.Size = New System.Drawing.Size(59, 25)
        Me.txtsgstp.TabIndex = 258
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(643, 5)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(63, 17)
        Me.Label53.TabIndex = 259
        Me.Label53.Text = "SGST % :"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(576, 5)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(61, 17)
        Me.Label54.TabIndex = 257
        Me.Label54.Text = "CGST %:"
        '
        'cmbSubcategory
        '
        Me.cmbSubcategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSubcategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSubcategory.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubcategory.FormattingEnabled = True
        Me.cmbSubcategory.Location = New System.Drawing.Point(107, 23)
        Me.cmbSubcategory.Name = "cmbSubcategory"
        Me.cmbSubcategory.Size = New System.Drawing.Size(100, 25)
        Me.cmbSubcategory.TabIndex = 1
        '
        'cmbCategory
        '
        Me.cmbCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategory.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(4, 23)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(100, 25)
        Me.cmbCategory.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(106, 4)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(97, 17)
        Me.Label24.TabIndex = 252
        Me.Label24.Text = "Sub Category :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 17)
        Me.Label21.TabIndex = 250
        Me.Label21.Text = "Category :"
        '
        'txtbcode
        '
        Me.txtbcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtbcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtbcode.Location = New System.Drawing.Point(341, 23)
        Me.txtbcode.Name = "txtbcode"
        Me.txtbcode.Size = New System.Drawing.Size(74, 25)
        Me.txtbcode.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(339, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 17)
        Me.Label14.TabIndex = 246
        Me.Label14.Text = "Batch code"
        '
        'txttax
        '
        Me.txttax.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttax.Location = New System.Drawing.Point(583, 23)
        Me.txttax.Name = "txttax"
        Me.txttax.Size = New System.Drawing.Size(114, 25)
        Me.txttax.TabIndex = 6
        Me.txttax.Visible = False
        '
        'txtSalesprice
        '
        Me.txtSalesprice.Location = New System.Drawing.Point(707, 23)
        Me.txtSalesprice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalesprice.Name = "txtSalesprice"
        Me.txtSalesprice.Size = New System.Drawing.Size(89, 25)
        Me.txtSalesprice.TabIndex = 7
        Me.txtSalesprice.Tag = "A"
        Me.txtSalesprice.Text = "0"
        '
        'lblsrate
        '
        Me.lblsrate.AutoSize = True
        Me.lblsrate.BackColor = System.Drawing.Color.Transparent
        Me.lblsrate.Location = New System.Drawing.Point(706, 4)
        Me.lblsrate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblsrate.Name = "lblsrate"
        Me.lblsrate.Size = New System.Drawing.Size(92, 17)
        Me.lblsrate.TabIndex = 245
        Me.lblsrate.Text = "Selling Price :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(483, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 17)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "Unit Price :"
        '
        'txtQuantity
        '
        Me.txtQuantity.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantity.Location = New System.Drawing.Point(418, 23)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(62, 25)
        Me.txtQuantity.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(417, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 17)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Quantity :"
        '
        'cmbItemname
        '
        Me.cmbItemname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbItemname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbItemname.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbItemname.FormattingEnabled = True
        Me.cmbItemname.Location = New System.Drawing.Point(211, 23)
        Me.cmbItemname.Name = "cmbItemname"
        Me.cmbItemname.Size = New System.Drawing.Size(127, 25)
        Me.cmbItemname.TabIndex = 2
        '
        'txtup
        '
        Me.txtup.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtup.Location = New System.Drawing.Point(483, 23)
        Me.txtup.Name = "txtup"
        Me.txtup.Size = New System.Drawing.Size(91, 25)
        Me.txtup.TabIndex = 5
        '
        'bntAdd
        '
        Me.bntAdd.BackgroundImage = CType(resources.GetObject("bntAdd.BackgroundImage"), System.Drawing.Image)
        Me.bntAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntAdd.Location = New System.Drawing.Point(807, 22)
        Me.bntAdd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bntAdd.Name = "bntAdd"
        Me.bntAdd.Size = New System.Drawing.Size(46, 23)
        Me.bntAdd.TabIndex = 9
        Me.bntAdd.Text = "Add"
        Me.bntAdd.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(210, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 17)
        Me.Label20.TabIndex = 125
        Me.Label20.Text = "Item Name :"
        '
        'txtSaletax
        '
        Me.txtSaletax.Location = New System.Drawing.Point(653, 281)
        Me.txtSaletax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSaletax.Name = "txtSaletax"
        Me.txtSaletax.Size = New System.Drawing.Size(104, 25)
        Me.txtSaletax.TabIndex = 8
        Me.txtSaletax.Tag = "A"
        Me.txtSaletax.Text = "0"
        '
        'txtcgst
        '
        Me.txtcgst.Location = New System.Drawing.Point(523, 298)
        Me.txtcgst.Name = "txtcgst"
        Me.txtcgst.Size = New System.Drawing.Size(49, 25)
        Me.txtcgst.TabIndex = 256
        Me.txtcgst.Visible = False
        '
        'txtsgst
        '
        Me.txtsgst.Location = New System.Drawing.Point(577, 298)
        Me.txtsgst.Name = "txtsgst"
        Me.txtsgst.Size = New System.Drawing.Size(47, 25)
        Me.txtsgst.TabIndex = 254
        Me.txtsgst.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(574, 279)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 17)
        Me.Label27.TabIndex = 255
        Me.Label27.Text = "SGST :"
        Me.Label27.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(521, 279)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 17)
        Me.Label31.TabIndex = 253
        Me.Label31.Text = "S Tax %"
        '
        'dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Cambria", 11.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bntremove, Me.colslno, Me.colCategory, Me.colSubCategory, Me.colitemcode, Me.colitemname, Me.colquantity, Me.colactualamount, Me.coltaxamt, Me.coltotal, Me.colBcode, Me.colSprice, Me.colSaletax, Me.coltax, Me.colCGST, Me.colcgstamt, Me.colSGST, Me.colsgstamt})
        Me.dgv.Location = New System.Drawing.Point(4, 191)
        Me.dgv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(858, 197)
        Me.dgv.TabIndex = 141
        '
        'bntremove
        '
        Me.bntremove.DataPropertyName = "bntremove"
        Me.bntremove.HeaderText = ""
        Me.bntremove.Name = "bntremove"
        Me.bntremove.ReadOnly = True
        Me.bntremove.Text = "Remove"
        Me.bntremove.UseColumnTextForButtonValue = True
        Me.bntremove.Width = 70
        '
        'colslno
        '
        Me.colslno.HeaderText = "Sl No"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 60
        '
        'colCategory
        '
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.ReadOnly = True
        '
        'colSubCategory
        '
        Me.colSubCategory.HeaderText = "SubCategory"
        Me.colSubCategory.Name = "colSubCategory"
        Me.colSubCategory.ReadOnly = True
        '
        'colitemcode
        '
        Me.colitemcode.HeaderText = "Item Code"
        Me.colitemcode.Name = "colitemcode"
        Me.colitemcode.ReadOnly = True
        '
        'colitemname
        '
        Me.colitemname.HeaderText = "Item Name"
        Me.colitemname.Name = "colitemname"
        Me.colitemname.ReadOnly = True
        Me.colitemname.Width = 300
        '
        'colquantity
        '
        Me.colquantity.HeaderText = "Quantity"
        Me.colquantity.Name = "colquantity"
        Me.colquantity.ReadOnly = True
        '
        'colactualamount
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colactualamount.DefaultCellStyle = DataGridViewCellStyle4
        Me.colactualamount.HeaderText = "Purchase Price"
        Me.colactualamount.Name = "colactualamount"
        Me.colactualamount.ReadOnly = True
        '
        'coltaxamt
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.coltaxamt.DefaultCellStyle = DataGridViewCellStyle5
        Me.coltaxamt.HeaderText = "TaxAmount"
        Me.coltaxamt.Name = "coltaxamt"
        Me.coltaxamt.ReadOnly = True
        '
        'coltotal
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.coltotal.DefaultCellStyle = DataGridViewCellStyle6
        Me.coltotal.HeaderText = "Total"
        Me.coltotal.Name = "coltotal"
        Me.coltotal.ReadOnly = True
        '
        'colBcode
        '
        Me.colBcode.HeaderText = "Batchcode"
        Me.colBcode.Name = "colBcode"
        Me.colBcode.ReadOnly = True
        '
        'colSprice
        '
        Me.colSprice.HeaderText = "Sellingprice"
        Me.colSprice.Name = "colSprice"
        Me.colSprice.ReadOnly = True
        '
        'colSaletax
        '
        Me.colSaletax.HeaderText = "Sale Tax"
        Me.colSaletax.Name = "colSaletax"
        Me.colSaletax.ReadOnly = True
        '
        'coltax
        '
        Me.coltax.HeaderText = "purchase tax"
        Me.coltax.Name = "coltax"
        Me.coltax.ReadOnly = True
        '
        'colCGST
        '
        Me.colCGST.HeaderText = "CGST %"
        Me.colCGST.Name = "colCGST"
        Me.colCGST.ReadOnly = True
        '
        'colcgstamt
        '
        Me.colcgstamt.HeaderText = "CGST Amt"
        Me.colcgstamt.Name = "colcgstamt"
        Me.colcgstamt.ReadOnly = True
        '
        'colSGST
        '
        Me.colSGST.HeaderText = "SGST %"
        Me.colSGST.Name = "colSGST"
        Me.colSGST.ReadOnly = True
        '
        'colsgstamt
        '
        Me.colsgstamt.HeaderText = "SGST Amt"
        Me.colsgstamt.Name = "colsgstamt"
        Me.colsgstamt.ReadOnly = True
        '
        'txtmodpamt
        '
        Me.txtmodpamt.Location = New System.Drawing.Point(42, 281)
        Me.txtmodpamt.Name = "txtmodpamt"
        Me.txtmodpamt.Size = New System.Drawing.Size(65, 25)
        Me.txtmodpamt.TabIndex = 218
        Me.txtmodpamt.Visible = False
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(196, 5)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(109, 25)
        Me.txtfyear.TabIndex = 217
        Me.txtfyear.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.ExpandablePanel1)
        Me.GroupBox8.Controls.Add(Me.rb4)
        Me.GroupBox8.Controls.Add(Me.Label44)
        Me.GroupBox8.Controls.Add(Me.Label45)
        Me.GroupBox8.Controls.Add(Me.rb3)
        Me.GroupBox8.Controls.Add(Me.rb2)
        Me.GroupBox8.Controls.Add(Me.rb1)
        Me.GroupBox8.Location = New System.Drawing.Point(180, 402)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(186, 112)
        Me.GroupBox8.TabIndex = 221
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Mode of Payment"
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.AnimationTime = 500
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.Controls.Add(Me.rb6)
        Me.ExpandablePanel1.Controls.Add(Me.rb5)
        Me.ExpandablePanel1.Expanded = False
        Me.ExpandablePanel1.ExpandedBounds = New System.Drawing.Rectangle(57, 62, 137, 55)
        Me.ExpandablePanel1.Location = New System.Drawing.Point(51, 56)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(122, 23)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 214
        Me.ExpandablePanel1.TitleHeight = 23
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "Select Anyone"
        '
        'rb6
        '
        Me.rb6.AutoSize = True
        Me.rb6.Location = New System.Drawing.Point(66, 26)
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
        Me.rb5.Location = New System.Drawing.Point(3, 25)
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
        Me.rb4.Location = New System.Drawing.Point(2, 58)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(56, 21)
        Me.rb4.TabIndex = 213
        Me.rb4.TabStop = True
        Me.rb4.Text = "Both"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(46, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(20, 22)
        Me.Label44.TabIndex = 212
        Me.Label44.Text = "/"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(67, 13)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(97, 17)
        Me.Label45.TabIndex = 78
        Me.Label45.Text = "Through Bank"
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(134, 28)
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
        Me.rb2.Location = New System.Drawing.Point(67, 27)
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
        Me.rb1.Location = New System.Drawing.Point(0, 25)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(55, 21)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Cash"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(415, 410)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 17)
        Me.Label33.TabIndex = 231
        Me.Label33.Text = "Bank :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(405, 441)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(57, 17)
        Me.Label34.TabIndex = 229
        Me.Label34.Text = "Branch:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(379, 471)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(85, 17)
        Me.Label35.TabIndex = 226
        Me.Label35.Text = "Account No:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(397, 520)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 17)
        Me.Label36.TabIndex = 225
        Me.Label36.Text = "Amount :"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(379, 498)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(82, 17)
        Me.Label38.TabIndex = 224
        Me.Label38.Text = "Cheque No :"
        '
        'txtcheque
        '
        Me.txtcheque.Location = New System.Drawing.Point(182, 281)
        Me.txtcheque.Name = "txtcheque"
        Me.txtcheque.Size = New System.Drawing.Size(44, 25)
        Me.txtcheque.TabIndex = 237
        Me.txtcheque.Visible = False
        '
        'txtoeid
        '
        Me.txtoeid.Location = New System.Drawing.Point(118, 281)
        Me.txtoeid.Name = "txtoeid"
        Me.txtoeid.Size = New System.Drawing.Size(57, 25)
        Me.txtoeid.TabIndex = 236
        Me.txtoeid.Visible = False
        '
        'txtmodchamt
        '
        Me.txtmodchamt.Location = New System.Drawing.Point(291, 281)
        Me.txtmodchamt.Name = "txtmodchamt"
        Me.txtmodchamt.Size = New System.Drawing.Size(36, 25)
        Me.txtmodchamt.TabIndex = 235
        Me.txtmodchamt.Visible = False
        '
        'txtmodacno
        '
        Me.txtmodacno.Location = New System.Drawing.Point(231, 281)
        Me.txtmodacno.Name = "txtmodacno"
        Me.txtmodacno.Size = New System.Drawing.Size(55, 25)
        Me.txtmodacno.TabIndex = 234
        Me.txtmodacno.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(173, 524)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(74, 17)
        Me.Label37.TabIndex = 240
        Me.Label37.Text = "Cash Balc :"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(-118, 25)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(55, 21)
        Me.RadioButton1.TabIndex = 238
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Cash"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'txtcashbal
        '
        Me.txtcashbal.Location = New System.Drawing.Point(247, 520)
        Me.txtcashbal.Name = "txtcashbal"
        Me.txtcashbal.ReadOnly = True
        Me.txtcashbal.Size = New System.Drawing.Size(119, 25)
        Me.txtcashbal.TabIndex = 239
        '
        'txtTIN
        '
        Me.txtTIN.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTIN.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTIN.Location = New System.Drawing.Point(402, 51)
        Me.txtTIN.Name = "txtTIN"
        Me.txtTIN.Size = New System.Drawing.Size(182, 25)
        Me.txtTIN.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(358, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 17)
        Me.Label25.TabIndex = 241
        Me.Label25.Text = "TIN : "
        '
        'txtFrieght
        '
        Me.txtFrieght.Location = New System.Drawing.Point(94, 544)
        Me.txtFrieght.Name = "txtFrieght"
        Me.txtFrieght.Size = New System.Drawing.Size(80, 25)
        Me.txtFrieght.TabIndex = 243
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(30, 545)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 17)
        Me.Label26.TabIndex = 242
        Me.Label26.Text = "Freight :"
        '
        'cmbstate
        '
        Me.cmbstate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(620, 108)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(120, 25)
        Me.cmbstate.TabIndex = 303
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(582, 108)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(46, 17)
        Me.Label50.TabIndex = 302
        Me.Label50.Text = "State :"
        '
        'txtgst
        '
        Me.txtgst.Location = New System.Drawing.Point(619, 81)
        Me.txtgst.Name = "txtgst"
        Me.txtgst.Size = New System.Drawing.Size(119, 25)
        Me.txtgst.TabIndex = 300
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(588, 81)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(40, 17)
        Me.Label51.TabIndex = 301
        Me.Label51.Text = "GST :"
        '
        'txtst_code
        '
        Me.txtst_code.Location = New System.Drawing.Point(345, 5)
        Me.txtst_code.Name = "txtst_code"
        Me.txtst_code.Size = New System.Drawing.Size(21, 25)
        Me.txtst_code.TabIndex = 304
        Me.txtst_code.Visible = False
        '
        'cmbadv
        '
        Me.cmbadv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbadv.FormattingEnabled = True
        Me.cmbadv.Items.AddRange(New Object() {"None", "Reverse Charges"})
        Me.cmbadv.Location = New System.Drawing.Point(748, 108)
        Me.cmbadv.Name = "cmbadv"
        Me.cmbadv.Size = New System.Drawing.Size(110, 25)
        Me.cmbadv.TabIndex = 305
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(744, 87)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(85, 17)
        Me.Label41.TabIndex = 306
        Me.Label41.Text = "Adv Settings"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(5, 467)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(85, 17)
        Me.Label60.TabIndex = 309
        Me.Label60.Text = "CGST|SGST :"
        '
        'txtsgstt
        '
        Me.txtsgstt.Location = New System.Drawing.Point(134, 463)
        Me.txtsgstt.Name = "txtsgstt"
        Me.txtsgstt.ReadOnly = True
        Me.txtsgstt.Size = New System.Drawing.Size(40, 25)
        Me.txtsgstt.TabIndex = 308
        '
        'txtcgstt
        '
        Me.txtcgstt.Location = New System.Drawing.Point(94, 463)
        Me.txtcgstt.Name = "txtcgstt"
        Me.txtcgstt.ReadOnly = True
        Me.txtcgstt.Size = New System.Drawing.Size(40, 25)
        Me.txtcgstt.TabIndex = 307
        '
        'SPARESPURCHASEENTRY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(866, 572)
        Me.Controls.Add(Me.txtSaletax)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.txtsgstt)
        Me.Controls.Add(Me.txtcgstt)
        Me.Controls.Add(Me.txtcgst)
        Me.Controls.Add(Me.cmbadv)
        Me.Controls.Add(Me.txtsgst)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtst_code)
        Me.Controls.Add(Me.cmbstate)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.txtgst)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtFrieght)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtcbal)
        Me.Controls.Add(Me.txtTIN)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.txtcashbal)
        Me.Controls.Add(Me.txtcheque)
        Me.Controls.Add(Me.txtoeid)
        Me.Controls.Add(Me.txtmodchamt)
        Me.Controls.Add(Me.txtmodacno)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.txtmodpamt)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtoldbalance)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDistributer)
        Me.Controls.Add(Me.txtSalesman)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtppDate)
        Me.Controls.Add(Me.lblPNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTAmt)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtplace)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtNetTax)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtdiscount)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Cambria", 11.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SPARESPURCHASEENTRY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
