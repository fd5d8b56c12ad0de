Partial Class sparessalesentry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sparessalesentry))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtoldbalance = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDistributer = New System.Windows.Forms.TextBox()
        Me.txtSalesman = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtcamt = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboaccno = New System.Windows.Forms.ComboBox()
        Me.cbobank = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.cbobranch = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtBAmt = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtpaidamount = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpchdate = New System.Windows.Forms.DateTimePicker()
        Me.btnPurchase = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtcno = New System.Windows.Forms.TextBox()
        Me.txttotalamount = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnmodify = New System.Windows.Forms.Button()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtppDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTAmt = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtNetTax = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtdiscount = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtsgst = New System.Windows.Forms.TextBox()
        Me.txtcgst = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cmbSubcategory = New System.Windows.Forms.ComboBox()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cbobcode = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txttax = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbItemname = New System.Windows.Forms.ComboBox()
        Me.bntAdd = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtup = New System.Windows.Forms.TextBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.bntremove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colitemcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colitemname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colquantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colactualamount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltaxamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBatchcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COLNETAMT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcgstamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsgstamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcess = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbopt2 = New System.Windows.Forms.RadioButton()
        Me.rbopt1 = New System.Windows.Forms.RadioButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtmodpamt = New System.Windows.Forms.TextBox()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.txtcbal = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtcashbal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtcheque = New System.Windows.Forms.TextBox()
        Me.txtoeid = New System.Windows.Forms.TextBox()
        Me.txtmodacno = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtmodchamt = New System.Windows.Forms.TextBox()
        Me.txtTin = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtFreight = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtgst = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txttds = New System.Windows.Forms.TextBox()
        Me.cmbstate = New System.Windows.Forms.ComboBox()
        Me.cmbadv = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtsgstt = New System.Windows.Forms.TextBox()
        Me.txtcgstt = New System.Windows.Forms.TextBox()
        Me.txtst_code = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtcess = New System.Windows.Forms.TextBox()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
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
        Me.txtoldbalance.Location = New System.Drawing.Point(315, 13)
        Me.txtoldbalance.Name = "txtoldbalance"
        Me.txtoldbalance.ReadOnly = True
        Me.txtoldbalance.Size = New System.Drawing.Size(88, 25)
        Me.txtoldbalance.TabIndex = 139
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(203, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(106, 19)
        Me.Label23.TabIndex = 138
        Me.Label23.Text = "Old Balance :"
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtRemarks.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtRemarks.Location = New System.Drawing.Point(419, 74)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(176, 25)
        Me.txtRemarks.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(296, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 17)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "Mode of Delivery :"
        '
        'txtDistributer
        '
        Me.txtDistributer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtDistributer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtDistributer.Location = New System.Drawing.Point(188, 74)
        Me.txtDistributer.Name = "txtDistributer"
        Me.txtDistributer.Size = New System.Drawing.Size(157, 25)
        Me.txtDistributer.TabIndex = 1
        '
        'txtSalesman
        '
        Me.txtSalesman.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSalesman.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSalesman.Location = New System.Drawing.Point(417, 51)
        Me.txtSalesman.Name = "txtSalesman"
        Me.txtSalesman.Size = New System.Drawing.Size(178, 25)
        Me.txtSalesman.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(355, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "Remarks :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.txtcamt)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.cboaccno)
        Me.GroupBox3.Controls.Add(Me.cbobank)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.btnprint)
        Me.GroupBox3.Controls.Add(Me.cbobranch)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtBAmt)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtpaidamount)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.dtpchdate)
        Me.GroupBox3.Controls.Add(Me.btnPurchase)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtcno)
        Me.GroupBox3.Controls.Add(Me.txttotalamount)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.btnmodify)
        Me.GroupBox3.Controls.Add(Me.btnrefresh)
        Me.GroupBox3.Controls.Add(Me.txtoldbalance)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Location = New System.Drawing.Point(389, 390)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(451, 173)
        Me.GroupBox3.TabIndex = 131
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "                                   " & _
            "                   Payment Details"
        '
        'txtcamt
        '
        Me.txtcamt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcamt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcamt.Location = New System.Drawing.Point(60, 114)
        Me.txtcamt.Name = "txtcamt"
        Me.txtcamt.Size = New System.Drawing.Size(108, 25)
        Me.txtcamt.TabIndex = 249
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(11, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 17)
        Me.Label24.TabIndex = 116
        Me.Label24.Text = "Bank :"
        '
        'cboaccno
        '
        Me.cboaccno.FormattingEnabled = True
        Me.cboaccno.Location = New System.Drawing.Point(60, 63)
        Me.cboaccno.Name = "cboaccno"
        Me.cboaccno.Size = New System.Drawing.Size(108, 25)
        Me.cboaccno.TabIndex = 246
        '
        'cbobank
        '
        Me.cbobank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobank.FormattingEnabled = True
        Me.cbobank.Location = New System.Drawing.Point(60, 11)
        Me.cbobank.Name = "cbobank"
        Me.cbobank.Size = New System.Drawing.Size(108, 25)
        Me.cbobank.TabIndex = 245
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(2, 40)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(57, 17)
        Me.Label49.TabIndex = 247
        Me.Label49.Text = "Branch:"
        '
        'btnprint
        '
        Me.btnprint.BackgroundImage = CType(resources.GetObject("btnprint.BackgroundImage"), System.Drawing.Image)
        Me.btnprint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnprint.Location = New System.Drawing.Point(382, 143)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(63, 24)
        Me.btnprint.TabIndex = 118
        Me.btnprint.Text = "Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'cbobranch
        '
        Me.cbobranch.FormattingEnabled = True
        Me.cbobranch.Location = New System.Drawing.Point(60, 37)
        Me.cbobranch.Name = "cbobranch"
        Me.cbobranch.Size = New System.Drawing.Size(108, 25)
        Me.cbobranch.TabIndex = 248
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
        'txtBAmt
        '
        Me.txtBAmt.Location = New System.Drawing.Point(315, 94)
        Me.txtBAmt.Name = "txtBAmt"
        Me.txtBAmt.ReadOnly = True
        Me.txtBAmt.Size = New System.Drawing.Size(131, 25)
        Me.txtBAmt.TabIndex = 115
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(4, 66)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(56, 17)
        Me.Label50.TabIndex = 244
        Me.Label50.Text = "Acc No:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(197, 97)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 17)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Balance Amount :"
        '
        'txtpaidamount
        '
        Me.txtpaidamount.Location = New System.Drawing.Point(315, 68)
        Me.txtpaidamount.Name = "txtpaidamount"
        Me.txtpaidamount.Size = New System.Drawing.Size(131, 25)
        Me.txtpaidamount.TabIndex = 113
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(220, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 17)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Paid amount :"
        '
        'dtpchdate
        '
        Me.dtpchdate.Location = New System.Drawing.Point(60, 139)
        Me.dtpchdate.Name = "dtpchdate"
        Me.dtpchdate.Size = New System.Drawing.Size(108, 25)
        Me.dtpchdate.TabIndex = 111
        '
        'btnPurchase
        '
        Me.btnPurchase.BackgroundImage = CType(resources.GetObject("btnPurchase.BackgroundImage"), System.Drawing.Image)
        Me.btnPurchase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPurchase.Location = New System.Drawing.Point(181, 143)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(68, 24)
        Me.btnPurchase.TabIndex = 89
        Me.btnPurchase.Text = "Submit"
        Me.btnPurchase.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(12, 142)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 17)
        Me.Label21.TabIndex = 102
        Me.Label21.Text = "Date :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(211, 46)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 19)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Grant Total :"
        '
        'txtcno
        '
        Me.txtcno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcno.Location = New System.Drawing.Point(60, 89)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.Size = New System.Drawing.Size(108, 25)
        Me.txtcno.TabIndex = 98
        '
        'txttotalamount
        '
        Me.txttotalamount.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txttotalamount.ForeColor = System.Drawing.Color.Red
        Me.txttotalamount.Location = New System.Drawing.Point(309, 43)
        Me.txttotalamount.Name = "txttotalamount"
        Me.txttotalamount.ReadOnly = True
        Me.txttotalamount.Size = New System.Drawing.Size(129, 25)
        Me.txttotalamount.TabIndex = 107
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(-1, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 17)
        Me.Label14.TabIndex = 88
        Me.Label14.Text = "Chk No :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(18, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 17)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Amt :"
        '
        'btnmodify
        '
        Me.btnmodify.BackgroundImage = CType(resources.GetObject("btnmodify.BackgroundImage"), System.Drawing.Image)
        Me.btnmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodify.Location = New System.Drawing.Point(320, 144)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(62, 24)
        Me.btnmodify.TabIndex = 110
        Me.btnmodify.Text = "Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'btnrefresh
        '
        Me.btnrefresh.BackgroundImage = CType(resources.GetObject("btnrefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnrefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrefresh.Location = New System.Drawing.Point(249, 144)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(70, 24)
        Me.btnrefresh.TabIndex = 109
        Me.btnrefresh.Text = "Refresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        '
        'btndelete
        '
        Me.btndelete.BackgroundImage = CType(resources.GetObject("btndelete.BackgroundImage"), System.Drawing.Image)
        Me.btndelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndelete.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btndelete.ForeColor = System.Drawing.Color.Black
        Me.btndelete.Location = New System.Drawing.Point(173, 19)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(72, 24)
        Me.btndelete.TabIndex = 250
        Me.btndelete.Text = "Return"
        Me.btndelete.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(111, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 17)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Customer :"
        '
        'dtppDate
        '
        Me.dtppDate.Location = New System.Drawing.Point(492, 23)
        Me.dtppDate.Name = "dtppDate"
        Me.dtppDate.Size = New System.Drawing.Size(110, 25)
        Me.dtppDate.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(410, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 116
        Me.Label3.Text = "Sales  Date :"
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.Location = New System.Drawing.Point(188, 49)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.ReadOnly = True
        Me.txtInvoiceNo.Size = New System.Drawing.Size(81, 25)
        Me.txtInvoiceNo.TabIndex = 115
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(128, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 19)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Inv.No :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(27, 435)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 17)
        Me.Label10.TabIndex = 126
        Me.Label10.Text = "Net Amt :"
        '
        'txtTAmt
        '
        Me.txtTAmt.Location = New System.Drawing.Point(90, 434)
        Me.txtTAmt.Name = "txtTAmt"
        Me.txtTAmt.ReadOnly = True
        Me.txtTAmt.Size = New System.Drawing.Size(102, 25)
        Me.txtTAmt.TabIndex = 127
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(1, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(180, 24)
        Me.Label15.TabIndex = 111
        Me.Label15.Text = "Spares  Sales  Entry"
        '
        'txtplace
        '
        Me.txtplace.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtplace.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtplace.Location = New System.Drawing.Point(188, 99)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(157, 25)
        Me.txtplace.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(138, 101)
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
        Me.txtNetTax.Location = New System.Drawing.Point(90, 485)
        Me.txtNetTax.Name = "txtNetTax"
        Me.txtNetTax.ReadOnly = True
        Me.txtNetTax.Size = New System.Drawing.Size(102, 25)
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
        Me.Label18.Location = New System.Drawing.Point(2, 486)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 17)
        Me.Label18.TabIndex = 135
        Me.Label18.Text = "Net Tax Amt :"
        '
        'txtdiscount
        '
        Me.txtdiscount.Location = New System.Drawing.Point(90, 510)
        Me.txtdiscount.Name = "txtdiscount"
        Me.txtdiscount.Size = New System.Drawing.Size(102, 25)
        Me.txtdiscount.TabIndex = 134
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(22, 511)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 17)
        Me.Label17.TabIndex = 133
        Me.Label17.Text = "Discount :"
        '
        'btnsearch
        '
        Me.btnsearch.BackgroundImage = CType(resources.GetObject("btnsearch.BackgroundImage"), System.Drawing.Image)
        Me.btnsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsearch.ForeColor = System.Drawing.Color.DimGray
        Me.btnsearch.Location = New System.Drawing.Point(103, 20)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(69, 24)
        Me.btnsearch.TabIndex = 134
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'txtsearch
        '
        Me.txtsearch.Location = New System.Drawing.Point(10, 18)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(88, 26)
        Me.txtsearch.TabIndex = 71
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btndelete)
        Me.GroupBox2.Controls.Add(Me.btnsearch)
        Me.GroupBox2.Controls.Add(Me.txtsearch)
        Me.GroupBox2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(610, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(245, 47)
        Me.GroupBox2.TabIndex = 137
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search by Inv.No to Modify"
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
        Me.Panel2.Controls.Add(Me.txtsgst)
        Me.Panel2.Controls.Add(Me.txtcgst)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label59)
        Me.Panel2.Controls.Add(Me.cmbSubcategory)
        Me.Panel2.Controls.Add(Me.cmbCategory)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.cbobcode)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.txttax)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtQuantity)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.cmbItemname)
        Me.Panel2.Controls.Add(Me.bntAdd)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.txtup)
        Me.Panel2.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(6, 159)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(838, 48)
        Me.Panel2.TabIndex = 140
        '
        'txtsgst
        '
        Me.txtsgst.Location = New System.Drawing.Point(650, 23)
        Me.txtsgst.Name = "txtsgst"
        Me.txtsgst.Size = New System.Drawing.Size(56, 23)
        Me.txtsgst.TabIndex = 290
        '
        'txtcgst
        '
        Me.txtcgst.Location = New System.Drawing.Point(585, 23)
        Me.txtcgst.Name = "txtcgst"
        Me.txtcgst.Size = New System.Drawing.Size(64, 23)
        Me.txtcgst.TabIndex = 288
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(587, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 15)
        Me.Label7.TabIndex = 289
        Me.Label7.Text = "CGST %"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(647, 7)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(53, 15)
        Me.Label59.TabIndex = 287
        Me.Label59.Text = "SGST %"
        '
        'cmbSubcategory
        '
        Me.cmbSubcategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSubcategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSubcategory.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubcategory.FormattingEnabled = True
        Me.cmbSubcategory.Location = New System.Drawing.Point(124, 22)
        Me.cmbSubcategory.Name = "cmbSubcategory"
        Me.cmbSubcategory.Size = New System.Drawing.Size(128, 25)
        Me.cmbSubcategory.TabIndex = 258
        '
        'cmbCategory
        '
        Me.cmbCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategory.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(3, 22)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(120, 25)
        Me.cmbCategory.TabIndex = 257
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(123, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(93, 15)
        Me.Label25.TabIndex = 256
        Me.Label25.Text = "Sub Category :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(0, 4)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 15)
        Me.Label26.TabIndex = 255
        Me.Label26.Text = "Category :"
        '
        'cbobcode
        '
        Me.cbobcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbobcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbobcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobcode.FormattingEnabled = True
        Me.cbobcode.Location = New System.Drawing.Point(414, 23)
        Me.cbobcode.Name = "cbobcode"
        Me.cbobcode.Size = New System.Drawing.Size(89, 23)
        Me.cbobcode.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(417, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(73, 15)
        Me.Label28.TabIndex = 230
        Me.Label28.Text = "Batch Code"
        '
        'txttax
        '
        Me.txttax.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttax.Location = New System.Drawing.Point(583, 22)
        Me.txttax.Name = "txttax"
        Me.txttax.Size = New System.Drawing.Size(123, 25)
        Me.txttax.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(508, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 15)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "SalesPrice :"
        '
        'txtQuantity
        '
        Me.txtQuantity.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantity.Location = New System.Drawing.Point(707, 22)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(64, 25)
        Me.txtQuantity.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(704, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 15)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Quantity :"
        '
        'cmbItemname
        '
        Me.cmbItemname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbItemname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbItemname.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbItemname.FormattingEnabled = True
        Me.cmbItemname.Location = New System.Drawing.Point(252, 22)
        Me.cmbItemname.Name = "cmbItemname"
        Me.cmbItemname.Size = New System.Drawing.Size(161, 25)
        Me.cmbItemname.TabIndex = 0
        '
        'bntAdd
        '
        Me.bntAdd.BackgroundImage = CType(resources.GetObject("bntAdd.BackgroundImage"), System.Drawing.Image)
        Me.bntAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntAdd.Location = New System.Drawing.Point(777, 22)
        Me.bntAdd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bntAdd.Name = "bntAdd"
        Me.bntAdd.Size = New System.Drawing.Size(57, 23)
        Me.bntAdd.TabIndex = 5
        Me.bntAdd.Text = "Add"
        Me.bntAdd.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(251, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 15)
        Me.Label20.TabIndex = 125
        Me.Label20.Text = "Item Name :"
        '
        'txtup
        '
        Me.txtup.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtup.Location = New System.Drawing.Point(505, 22)
        Me.txtup.Name = "txtup"
        Me.txtup.Size = New System.Drawing.Size(75, 25)
        Me.txtup.TabIndex = 2
        '
        'dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bntremove, Me.colslno, Me.ColCategory, Me.colSubCategory, Me.colitemcode, Me.colitemname, Me.colquantity, Me.colactualamount, Me.coltaxamt, Me.coltotal, Me.coltax, Me.colBatchcode, Me.COLNETAMT, Me.colCGST, Me.colcgstamt, Me.colSGST, Me.colsgstamt, Me.colcess})
        Me.dgv.Location = New System.Drawing.Point(4, 209)
        Me.dgv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(836, 179)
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
        'ColCategory
        '
        Me.ColCategory.HeaderText = "Category"
        Me.ColCategory.Name = "ColCategory"
        Me.ColCategory.ReadOnly = True
        Me.ColCategory.Width = 150
        '
        'colSubCategory
        '
        Me.colSubCategory.HeaderText = "SubCategory"
        Me.colSubCategory.Name = "colSubCategory"
        Me.colSubCategory.ReadOnly = True
        Me.colSubCategory.Width = 150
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
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colactualamount.DefaultCellStyle = DataGridViewCellStyle3
        Me.colactualamount.HeaderText = "Sales Price"
        Me.colactualamount.Name = "colactualamount"
        Me.colactualamount.ReadOnly = True
        '
        'coltaxamt
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.coltaxamt.DefaultCellStyle = DataGridViewCellStyle4
        Me.coltaxamt.HeaderText = "TaxAmount"
        Me.coltaxamt.Name = "coltaxamt"
        Me.coltaxamt.ReadOnly = True
        '
        'coltotal
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.coltotal.DefaultCellStyle = DataGridViewCellStyle5
        Me.coltotal.HeaderText = "Total"
        Me.coltotal.Name = "coltotal"
        Me.coltotal.ReadOnly = True
        '
        'coltax
        '
        Me.coltax.HeaderText = "tax"
        Me.coltax.Name = "coltax"
        Me.coltax.ReadOnly = True
        '
        'colBatchcode
        '
        Me.colBatchcode.HeaderText = "Batchcode"
        Me.colBatchcode.Name = "colBatchcode"
        Me.colBatchcode.ReadOnly = True
        '
        'COLNETAMT
        '
        Me.COLNETAMT.HeaderText = "NETAMT"
        Me.COLNETAMT.Name = "COLNETAMT"
        Me.COLNETAMT.ReadOnly = True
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
        'colcess
        '
        Me.colcess.HeaderText = "KFC"
        Me.colcess.Name = "colcess"
        Me.colcess.ReadOnly = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbopt2)
        Me.GroupBox4.Controls.Add(Me.rbopt1)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 43)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(110, 75)
        Me.GroupBox4.TabIndex = 158
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Form Type"
        '
        'rbopt2
        '
        Me.rbopt2.AutoSize = True
        Me.rbopt2.BackColor = System.Drawing.Color.Transparent
        Me.rbopt2.Font = New System.Drawing.Font("Cambria", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbopt2.ForeColor = System.Drawing.Color.Lime
        Me.rbopt2.Location = New System.Drawing.Point(15, 48)
        Me.rbopt2.Name = "rbopt2"
        Me.rbopt2.Size = New System.Drawing.Size(103, 26)
        Me.rbopt2.TabIndex = 100
        Me.rbopt2.TabStop = True
        Me.rbopt2.Text = "Form 8 B"
        Me.rbopt2.UseVisualStyleBackColor = False
        '
        'rbopt1
        '
        Me.rbopt1.AutoSize = True
        Me.rbopt1.BackColor = System.Drawing.Color.Transparent
        Me.rbopt1.Font = New System.Drawing.Font("Cambria", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbopt1.ForeColor = System.Drawing.Color.Yellow
        Me.rbopt1.Location = New System.Drawing.Point(15, 19)
        Me.rbopt1.Name = "rbopt1"
        Me.rbopt1.Size = New System.Drawing.Size(87, 26)
        Me.rbopt1.TabIndex = 99
        Me.rbopt1.TabStop = True
        Me.rbopt1.Text = "Form 8"
        Me.rbopt1.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label40.Location = New System.Drawing.Point(493, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(111, 17)
        Me.Label40.TabIndex = 196
        Me.Label40.Text = "ctrl+d=>Disount"
        '
        'txtmodpamt
        '
        Me.txtmodpamt.Location = New System.Drawing.Point(348, 335)
        Me.txtmodpamt.Name = "txtmodpamt"
        Me.txtmodpamt.Size = New System.Drawing.Size(41, 25)
        Me.txtmodpamt.TabIndex = 219
        Me.txtmodpamt.Visible = False
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(217, 8)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(193, 25)
        Me.txtfyear.TabIndex = 218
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
        Me.GroupBox8.Location = New System.Drawing.Point(197, 421)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(186, 112)
        Me.GroupBox8.TabIndex = 220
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
        Me.Label44.Location = New System.Drawing.Point(47, 24)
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
        Me.rb1.Location = New System.Drawing.Point(0, 26)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(55, 21)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Cash"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'txtcbal
        '
        Me.txtcbal.Location = New System.Drawing.Point(280, 397)
        Me.txtcbal.Name = "txtcbal"
        Me.txtcbal.Size = New System.Drawing.Size(96, 25)
        Me.txtcbal.TabIndex = 249
        Me.txtcbal.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(203, 769)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(74, 17)
        Me.Label46.TabIndex = 252
        Me.Label46.Text = "Cash Balc :"
        Me.Label46.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(203, 401)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(74, 17)
        Me.Label47.TabIndex = 250
        Me.Label47.Text = "Bank Balc:"
        Me.Label47.Visible = False
        '
        'txtcashbal
        '
        Me.txtcashbal.Location = New System.Drawing.Point(291, 532)
        Me.txtcashbal.Name = "txtcashbal"
        Me.txtcashbal.ReadOnly = True
        Me.txtcashbal.Size = New System.Drawing.Size(91, 25)
        Me.txtcashbal.TabIndex = 251
        Me.txtcashbal.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(204, 538)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 253
        Me.Label1.Text = "Cash Balc :"
        Me.Label1.Visible = False
        '
        'txtcheque
        '
        Me.txtcheque.Location = New System.Drawing.Point(395, 335)
        Me.txtcheque.Name = "txtcheque"
        Me.txtcheque.Size = New System.Drawing.Size(44, 25)
        Me.txtcheque.TabIndex = 258
        Me.txtcheque.Visible = False
        '
        'txtoeid
        '
        Me.txtoeid.Location = New System.Drawing.Point(291, 335)
        Me.txtoeid.Name = "txtoeid"
        Me.txtoeid.Size = New System.Drawing.Size(54, 25)
        Me.txtoeid.TabIndex = 257
        Me.txtoeid.Visible = False
        '
        'txtmodacno
        '
        Me.txtmodacno.Location = New System.Drawing.Point(444, 335)
        Me.txtmodacno.Name = "txtmodacno"
        Me.txtmodacno.Size = New System.Drawing.Size(55, 25)
        Me.txtmodacno.TabIndex = 256
        Me.txtmodacno.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(232, 335)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(57, 25)
        Me.TextBox1.TabIndex = 260
        Me.TextBox1.Visible = False
        '
        'txtmodchamt
        '
        Me.txtmodchamt.Location = New System.Drawing.Point(503, 335)
        Me.txtmodchamt.Name = "txtmodchamt"
        Me.txtmodchamt.Size = New System.Drawing.Size(36, 25)
        Me.txtmodchamt.TabIndex = 259
        Me.txtmodchamt.Visible = False
        '
        'txtTin
        '
        Me.txtTin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTin.Location = New System.Drawing.Point(188, 122)
        Me.txtTin.Name = "txtTin"
        Me.txtTin.Size = New System.Drawing.Size(157, 25)
        Me.txtTin.TabIndex = 261
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(147, 130)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(39, 17)
        Me.Label27.TabIndex = 262
        Me.Label27.Text = "TIN :"
        '
        'txtFreight
        '
        Me.txtFreight.Location = New System.Drawing.Point(90, 536)
        Me.txtFreight.Name = "txtFreight"
        Me.txtFreight.Size = New System.Drawing.Size(102, 25)
        Me.txtFreight.TabIndex = 264
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(32, 538)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 17)
        Me.Label29.TabIndex = 263
        Me.Label29.Text = "Freight :"
        '
        'txtgst
        '
        Me.txtgst.Location = New System.Drawing.Point(419, 100)
        Me.txtgst.Name = "txtgst"
        Me.txtgst.Size = New System.Drawing.Size(176, 25)
        Me.txtgst.TabIndex = 303
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Location = New System.Drawing.Point(379, 130)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(46, 17)
        Me.Label62.TabIndex = 305
        Me.Label62.Text = "State :"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Location = New System.Drawing.Point(385, 103)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(40, 17)
        Me.Label63.TabIndex = 304
        Me.Label63.Text = "GST :"
        '
        'txttds
        '
        Me.txttds.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txttds.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txttds.Location = New System.Drawing.Point(698, 84)
        Me.txttds.Name = "txttds"
        Me.txttds.Size = New System.Drawing.Size(124, 25)
        Me.txttds.TabIndex = 302
        Me.txttds.Visible = False
        '
        'cmbstate
        '
        Me.cmbstate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(419, 127)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(176, 25)
        Me.cmbstate.TabIndex = 306
        '
        'cmbadv
        '
        Me.cmbadv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbadv.FormattingEnabled = True
        Me.cmbadv.Items.AddRange(New Object() {"None", "Reverse Charges", "TCS", "TDS"})
        Me.cmbadv.Location = New System.Drawing.Point(698, 53)
        Me.cmbadv.Name = "cmbadv"
        Me.cmbadv.Size = New System.Drawing.Size(123, 25)
        Me.cmbadv.TabIndex = 299
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(607, 54)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(85, 17)
        Me.Label41.TabIndex = 300
        Me.Label41.Text = "Adv Settings"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Location = New System.Drawing.Point(653, 85)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(39, 17)
        Me.Label64.TabIndex = 301
        Me.Label64.Text = "TCS :"
        Me.Label64.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(12, 462)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(78, 17)
        Me.Label60.TabIndex = 310
        Me.Label60.Text = "CGST|SGST"
        '
        'txtsgstt
        '
        Me.txtsgstt.Location = New System.Drawing.Point(138, 457)
        Me.txtsgstt.Name = "txtsgstt"
        Me.txtsgstt.ReadOnly = True
        Me.txtsgstt.Size = New System.Drawing.Size(53, 25)
        Me.txtsgstt.TabIndex = 309
        '
        'txtcgstt
        '
        Me.txtcgstt.Location = New System.Drawing.Point(90, 457)
        Me.txtcgstt.Name = "txtcgstt"
        Me.txtcgstt.ReadOnly = True
        Me.txtcgstt.Size = New System.Drawing.Size(48, 25)
        Me.txtcgstt.TabIndex = 308
        '
        'txtst_code
        '
        Me.txtst_code.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtst_code.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtst_code.Location = New System.Drawing.Point(186, 4)
        Me.txtst_code.Name = "txtst_code"
        Me.txtst_code.Size = New System.Drawing.Size(25, 25)
        Me.txtst_code.TabIndex = 311
        Me.txtst_code.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(51, 408)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 17)
        Me.Label30.TabIndex = 312
        Me.Label30.Text = "KFC:"
        '
        'txtcess
        '
        Me.txtcess.Location = New System.Drawing.Point(90, 405)
        Me.txtcess.Name = "txtcess"
        Me.txtcess.ReadOnly = True
        Me.txtcess.Size = New System.Drawing.Size(101, 25)
        Me.txtcess.TabIndex = 313
        '
        'sparessalesentry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(847, 566)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtcess)
        Me.Controls.Add(Me.txtst_code)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.txtsgstt)
        Me.Controls.Add(Me.txtcgstt)
        Me.Controls.Add(Me.cmbstate)
        Me.Controls.Add(Me.txtgst)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.txttds)
        Me.Controls.Add(Me.cmbadv)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.txtFreight)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtTin)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.txtmodchamt)
        Me.Controls.Add(Me.txtcheque)
        Me.Controls.Add(Me.txtoeid)
        Me.Controls.Add(Me.txtmodacno)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtcbal)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtcashbal)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.txtmodpamt)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDistributer)
        Me.Controls.Add(Me.txtSalesman)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtppDate)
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
        Me.Name = "sparessalesentry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
