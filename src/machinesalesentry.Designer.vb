Partial Class machinesalesentry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(machinesalesentry))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txttotalprice = New System.Windows.Forms.TextBox()
        Me.lblno = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbopt2 = New System.Windows.Forms.RadioButton()
        Me.rbopt1 = New System.Windows.Forms.RadioButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtlmo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtpanchayath = New System.Windows.Forms.TextBox()
        Me.txttin = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtcst = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtsgst = New System.Windows.Forms.TextBox()
        Me.txtcgst = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txttax = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cboexecutive = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cboSaleType = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.txtsaletype = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpPaydate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbadv = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txttcs = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmbstate = New System.Windows.Forms.ComboBox()
        Me.txtgst = New System.Windows.Forms.TextBox()
        Me.txtst_code = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtCustID = New System.Windows.Forms.TextBox()
        Me.txtAddressInPrint = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtNameInPrint = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtlmoregion = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblsensitive = New System.Windows.Forms.Label()
        Me.lblmax = New System.Windows.Forms.Label()
        Me.lblmin = New System.Windows.Forms.Label()
        Me.cbomeslno = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.cbowaranty = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cboModel = New System.Windows.Forms.ComboBox()
        Me.cboCompany = New System.Windows.Forms.ComboBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colItemSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colManufacturar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCapacity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGuaranty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaxAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNetAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStampDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwarantystatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colsensi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMachineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLmo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOffice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCircle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcgstamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsgstamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcess = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtoldbalance = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtOtStamping = New System.Windows.Forms.TextBox()
        Me.txtRounding = New System.Windows.Forms.TextBox()
        Me.lblRounded = New System.Windows.Forms.Label()
        Me.txtForward = New System.Windows.Forms.TextBox()
        Me.lblForward = New System.Windows.Forms.Label()
        Me.txtBillAmt = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblOther = New System.Windows.Forms.Label()
        Me.txtinstallamt = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cbomode = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.txtpayday = New System.Windows.Forms.ComboBox()
        Me.txtBalAmt = New System.Windows.Forms.TextBox()
        Me.txtcno = New System.Windows.Forms.TextBox()
        Me.txtcamt = New System.Windows.Forms.TextBox()
        Me.txtPaidAmt = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboaccno = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.cbobranch = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpchdate = New System.Windows.Forms.DateTimePicker()
        Me.cbobank = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnmodify = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnReprint = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnclear = New System.Windows.Forms.Button()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.txtcbal = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtGtot = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtdiscount = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtCess = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtTaxAmt = New System.Windows.Forms.TextBox()
        Me.lbltype = New System.Windows.Forms.Label()
        Me.cboexchange = New System.Windows.Forms.ComboBox()
        Me.cmbchoice = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtFright = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtCreditLimit = New System.Windows.Forms.TextBox()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.lblid = New System.Windows.Forms.Label()
        Me.txtmodpamt = New System.Windows.Forms.TextBox()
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
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtcashbal = New System.Windows.Forms.TextBox()
        Me.txtcheque = New System.Windows.Forms.TextBox()
        Me.txtoeid = New System.Windows.Forms.TextBox()
        Me.txtmodacno = New System.Windows.Forms.TextBox()
        Me.txtnetAmt = New System.Windows.Forms.TextBox()
        Me.txtmodchamt = New System.Windows.Forms.TextBox()
        Me.txtbillno = New System.Windows.Forms.TextBox()
        Me.btnTeller = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ExpandablePanel2 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.lblMachineID = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtsgstt = New System.Windows.Forms.TextBox()
        Me.txtcgstt = New System.Windows.Forms.TextBox()
        Me.chkclass = New System.Windows.Forms.CheckBox()
        Me.ProgressBackgroundForOnline1 = New evleto.ProgressBackgroundForOnline()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.ExpandablePanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.txttotalprice)
        Me.GroupBox4.Location = New System.Drawing.Point(620, -5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(139, 54)
        Me.GroupBox4.TabIndex = 23
        Me.GroupBox4.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(3, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(127, 17)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = "Price  including tax"
        '
        'txttotalprice
        '
        Me.txttotalprice.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txttotalprice.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txttotalprice.Location = New System.Drawing.Point(6, 26)
        Me.txttotalprice.Name = "txttotalprice"
        Me.txttotalprice.Size = New System.Drawing.Size(124, 25)
        Me.txttotalprice.TabIndex = 0
        '
        'lblno
        '
        Me.lblno.AutoSize = True
        Me.lblno.BackColor = System.Drawing.Color.Transparent
        Me.lblno.Location = New System.Drawing.Point(191, -5)
        Me.lblno.Name = "lblno"
        Me.lblno.Size = New System.Drawing.Size(0, 17)
        Me.lblno.TabIndex = 145
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbopt2)
        Me.GroupBox2.Controls.Add(Me.rbopt1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(101, 75)
        Me.GroupBox2.TabIndex = 157
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "     Type"
        '
        'rbopt2
        '
        Me.rbopt2.AutoSize = True
        Me.rbopt2.BackColor = System.Drawing.Color.Transparent
        Me.rbopt2.Font = New System.Drawing.Font("Cambria", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbopt2.ForeColor = System.Drawing.Color.Lime
        Me.rbopt2.Location = New System.Drawing.Point(5, 48)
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
        Me.rbopt1.Location = New System.Drawing.Point(5, 19)
        Me.rbopt1.Name = "rbopt1"
        Me.rbopt1.Size = New System.Drawing.Size(87, 26)
        Me.rbopt1.TabIndex = 99
        Me.rbopt1.TabStop = True
        Me.rbopt1.Text = "Form 8"
        Me.rbopt1.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(22, 70)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 17)
        Me.Label26.TabIndex = 156
        Me.Label26.Text = "Lmo Circle :"
        '
        'txtlmo
        '
        Me.txtlmo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmo.Location = New System.Drawing.Point(108, 41)
        Me.txtlmo.Name = "txtlmo"
        Me.txtlmo.Size = New System.Drawing.Size(116, 25)
        Me.txtlmo.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(59, 44)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 17)
        Me.Label27.TabIndex = 153
        Me.Label27.Text = "Lmo :"
        '
        'txtpanchayath
        '
        Me.txtpanchayath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtpanchayath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtpanchayath.Location = New System.Drawing.Point(108, 15)
        Me.txtpanchayath.Name = "txtpanchayath"
        Me.txtpanchayath.Size = New System.Drawing.Size(116, 25)
        Me.txtpanchayath.TabIndex = 1
        '
        'txttin
        '
        Me.txttin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txttin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txttin.Location = New System.Drawing.Point(237, 44)
        Me.txttin.Name = "txttin"
        Me.txttin.Size = New System.Drawing.Size(156, 25)
        Me.txttin.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(199, 51)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 17)
        Me.Label22.TabIndex = 126
        Me.Label22.Text = "Tin :"
        '
        'txtcst
        '
        Me.txtcst.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcst.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcst.Location = New System.Drawing.Point(237, 71)
        Me.txtcst.Name = "txtcst"
        Me.txtcst.Size = New System.Drawing.Size(156, 25)
        Me.txtcst.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(202, 73)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 17)
        Me.Label21.TabIndex = 125
        Me.Label21.Text = "Cst :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(187, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 17)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "Phone :"
        '
        'txtPhone
        '
        Me.txtPhone.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtPhone.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPhone.Location = New System.Drawing.Point(237, 17)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(156, 25)
        Me.txtPhone.TabIndex = 4
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(588, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(26, 17)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = ">>"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(-4, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(111, 17)
        Me.Label25.TabIndex = 149
        Me.Label25.Text = "Stamping Office:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(318, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(26, 17)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = ">>"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtsgst)
        Me.GroupBox3.Controls.Add(Me.txtcgst)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label59)
        Me.GroupBox3.Controls.Add(Me.txttax)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtPrice)
        Me.GroupBox3.Location = New System.Drawing.Point(341, -5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(241, 54)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        '
        'txtsgst
        '
        Me.txtsgst.Location = New System.Drawing.Point(166, 27)
        Me.txtsgst.Name = "txtsgst"
        Me.txtsgst.Size = New System.Drawing.Size(69, 25)
        Me.txtsgst.TabIndex = 286
        '
        'txtcgst
        '
        Me.txtcgst.Location = New System.Drawing.Point(96, 26)
        Me.txtcgst.Name = "txtcgst"
        Me.txtcgst.Size = New System.Drawing.Size(64, 25)
        Me.txtcgst.TabIndex = 284
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(92, 9)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(57, 17)
        Me.Label28.TabIndex = 285
        Me.Label28.Text = "CGST %"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Location = New System.Drawing.Point(180, 11)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(56, 17)
        Me.Label59.TabIndex = 283
        Me.Label59.Text = "SGST %"
        '
        'txttax
        '
        Me.txttax.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txttax.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txttax.Location = New System.Drawing.Point(95, 27)
        Me.txttax.Name = "txttax"
        Me.txttax.Size = New System.Drawing.Size(140, 25)
        Me.txttax.TabIndex = 1
        Me.txttax.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(5, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 17)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Price "
        '
        'txtPrice
        '
        Me.txtPrice.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtPrice.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPrice.Location = New System.Drawing.Point(6, 26)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(84, 25)
        Me.txtPrice.TabIndex = 0
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 138
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Guaranty"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 92
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Manufacturar"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 138
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 139
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "SL No"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 139
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn7.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 93
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn11.HeaderText = "Stamped Date"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.Width = 69
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "CertNo"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn8.HeaderText = "Tax"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 92
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn9.HeaderText = "Tax"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 75
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn10.HeaderText = "Net Value"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 76
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item Slno"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 139
        '
        'cboexecutive
        '
        Me.cboexecutive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboexecutive.FormattingEnabled = True
        Me.cboexecutive.Location = New System.Drawing.Point(551, 14)
        Me.cboexecutive.Name = "cboexecutive"
        Me.cboexecutive.Size = New System.Drawing.Size(135, 25)
        Me.cboexecutive.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(469, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(77, 17)
        Me.Label29.TabIndex = 179
        Me.Label29.Text = "Executive :"
        '
        'cboSaleType
        '
        Me.cboSaleType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSaleType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSaleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSaleType.FormattingEnabled = True
        Me.cboSaleType.Items.AddRange(New Object() {"Stamped", "Domestic", "DC"})
        Me.cboSaleType.Location = New System.Drawing.Point(301, 40)
        Me.cboSaleType.Name = "cboSaleType"
        Me.cboSaleType.Size = New System.Drawing.Size(151, 25)
        Me.cboSaleType.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(231, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 17)
        Me.Label19.TabIndex = 178
        Me.Label19.Text = "Sale Type :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(11, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(186, 24)
        Me.Label24.TabIndex = 146
        Me.Label24.Text = "Machine Sales Entry"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'txtsaletype
        '
        Me.txtsaletype.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtsaletype.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtsaletype.Location = New System.Drawing.Point(303, 41)
        Me.txtsaletype.Name = "txtsaletype"
        Me.txtsaletype.Size = New System.Drawing.Size(146, 25)
        Me.txtsaletype.TabIndex = 147
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(216, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 17)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Sl No "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(128, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 17)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Model "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(13, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 17)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Make"
        '
        'dtpPaydate
        '
        Me.dtpPaydate.CalendarTitleBackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtpPaydate.Location = New System.Drawing.Point(551, 40)
        Me.dtpPaydate.Name = "dtpPaydate"
        Me.dtpPaydate.Size = New System.Drawing.Size(135, 25)
        Me.dtpPaydate.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(502, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 17)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "Date :"
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtInvoiceNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtInvoiceNo.Location = New System.Drawing.Point(86, 31)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.ReadOnly = True
        Me.txtInvoiceNo.Size = New System.Drawing.Size(68, 25)
        Me.txtInvoiceNo.TabIndex = 155
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(4, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 17)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "Invoice No :"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmbadv)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.txttcs)
        Me.GroupBox1.Controls.Add(Me.Label64)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.txtCustID)
        Me.GroupBox1.Controls.Add(Me.txtAddressInPrint)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.txtNameInPrint)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.lblno)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(960, 139)
        Me.GroupBox1.TabIndex = 145
        Me.GroupBox1.TabStop = False
        '
        'cmbadv
        '
        Me.cmbadv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbadv.FormattingEnabled = True
        Me.cmbadv.Items.AddRange(New Object() {"None", "Reverse Charges", "TCS", "TDS"})
        Me.cmbadv.Location = New System.Drawing.Point(610, 112)
        Me.cmbadv.Name = "cmbadv"
        Me.cmbadv.Size = New System.Drawing.Size(123, 25)
        Me.cmbadv.TabIndex = 20
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(521, 116)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(85, 17)
        Me.Label41.TabIndex = 21
        Me.Label41.Text = "Adv Settings"
        '
        'txttcs
        '
        Me.txttcs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txttcs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txttcs.Location = New System.Drawing.Point(783, 113)
        Me.txttcs.Name = "txttcs"
        Me.txttcs.Size = New System.Drawing.Size(126, 25)
        Me.txttcs.TabIndex = 157
        Me.txttcs.Visible = False
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Location = New System.Drawing.Point(738, 120)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(39, 17)
        Me.Label64.TabIndex = 158
        Me.Label64.Text = "TCS :"
        Me.Label64.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtPhone)
        Me.GroupBox5.Controls.Add(Me.cmbstate)
        Me.GroupBox5.Controls.Add(Me.txtgst)
        Me.GroupBox5.Controls.Add(Me.txtst_code)
        Me.GroupBox5.Controls.Add(Me.Label62)
        Me.GroupBox5.Controls.Add(Me.Label63)
        Me.GroupBox5.Controls.Add(Me.txtaddress)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.txtName)
        Me.GroupBox5.Controls.Add(Me.txttin)
        Me.GroupBox5.Controls.Add(Me.txtcst)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.txtplace)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Location = New System.Drawing.Point(110, 14)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(616, 100)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "  Customer Details"
        '
        'cmbstate
        '
        Me.cmbstate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(484, 47)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(124, 25)
        Me.cmbstate.TabIndex = 298
        '
        'txtgst
        '
        Me.txtgst.Location = New System.Drawing.Point(484, 19)
        Me.txtgst.Name = "txtgst"
        Me.txtgst.Size = New System.Drawing.Size(124, 25)
        Me.txtgst.TabIndex = 295
        '
        'txtst_code
        '
        Me.txtst_code.Location = New System.Drawing.Point(-82, -4)
        Me.txtst_code.Name = "txtst_code"
        Me.txtst_code.Size = New System.Drawing.Size(23, 25)
        Me.txtst_code.TabIndex = 299
        Me.txtst_code.Visible = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Location = New System.Drawing.Point(431, 48)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(46, 17)
        Me.Label62.TabIndex = 297
        Me.Label62.Text = "State :"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Location = New System.Drawing.Point(437, 25)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(40, 17)
        Me.Label63.TabIndex = 296
        Me.Label63.Text = "GST :"
        '
        'txtaddress
        '
        Me.txtaddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtaddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtaddress.Location = New System.Drawing.Point(67, 44)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(123, 25)
        Me.txtaddress.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(0, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 17)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "Address :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(14, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 17)
        Me.Label20.TabIndex = 130
        Me.Label20.Text = "Place :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(9, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 17)
        Me.Label3.TabIndex = 125
        Me.Label3.Text = "Name :"
        '
        'txtName
        '
        Me.txtName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtName.Location = New System.Drawing.Point(67, 18)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(123, 25)
        Me.txtName.TabIndex = 1
        '
        'txtplace
        '
        Me.txtplace.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtplace.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtplace.Location = New System.Drawing.Point(67, 71)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(123, 25)
        Me.txtplace.TabIndex = 3
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Location = New System.Drawing.Point(-6, 91)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(54, 17)
        Me.Label61.TabIndex = 163
        Me.Label61.Text = "CustID:"
        Me.Label61.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(-6, 91)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(54, 17)
        Me.Label51.TabIndex = 163
        Me.Label51.Text = "CustID:"
        Me.Label51.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TextBox1.Location = New System.Drawing.Point(50, 88)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(72, 25)
        Me.TextBox1.TabIndex = 162
        Me.TextBox1.Text = "-"
        Me.TextBox1.Visible = False
        '
        'txtCustID
        '
        Me.txtCustID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCustID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCustID.Location = New System.Drawing.Point(50, 88)
        Me.txtCustID.Name = "txtCustID"
        Me.txtCustID.Size = New System.Drawing.Size(72, 25)
        Me.txtCustID.TabIndex = 162
        Me.txtCustID.Text = "-"
        Me.txtCustID.Visible = False
        '
        'txtAddressInPrint
        '
        Me.txtAddressInPrint.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtAddressInPrint.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtAddressInPrint.Location = New System.Drawing.Point(347, 113)
        Me.txtAddressInPrint.Name = "txtAddressInPrint"
        Me.txtAddressInPrint.Size = New System.Drawing.Size(155, 25)
        Me.txtAddressInPrint.TabIndex = 160
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(249, 116)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(106, 17)
        Me.Label48.TabIndex = 161
        Me.Label48.Text = "Addrs. In Print :"
        '
        'txtNameInPrint
        '
        Me.txtNameInPrint.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtNameInPrint.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtNameInPrint.Location = New System.Drawing.Point(92, 112)
        Me.txtNameInPrint.Name = "txtNameInPrint"
        Me.txtNameInPrint.Size = New System.Drawing.Size(151, 25)
        Me.txtNameInPrint.TabIndex = 159
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(-3, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(102, 17)
        Me.Label14.TabIndex = 158
        Me.Label14.Text = "Name In Print :"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.txtlmoregion)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.txtpanchayath)
        Me.GroupBox6.Controls.Add(Me.txtlmo)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Location = New System.Drawing.Point(731, 17)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(233, 97)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "    Lmo Details"
        '
        'txtlmoregion
        '
        Me.txtlmoregion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmoregion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmoregion.Location = New System.Drawing.Point(109, 67)
        Me.txtlmoregion.Name = "txtlmoregion"
        Me.txtlmoregion.Size = New System.Drawing.Size(116, 25)
        Me.txtlmoregion.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblClass)
        Me.Panel1.Controls.Add(Me.lblsensitive)
        Me.Panel1.Controls.Add(Me.lblmax)
        Me.Panel1.Controls.Add(Me.lblmin)
        Me.Panel1.Controls.Add(Me.cbomeslno)
        Me.Panel1.Controls.Add(Me.GroupBox9)
        Me.Panel1.Controls.Add(Me.cboModel)
        Me.Panel1.Controls.Add(Me.cboCompany)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(0, 204)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(953, 53)
        Me.Panel1.TabIndex = 149
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(193, 3)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(16, 17)
        Me.lblClass.TabIndex = 200
        Me.lblClass.Text = "0"
        Me.lblClass.Visible = False
        '
        'lblsensitive
        '
        Me.lblsensitive.AutoSize = True
        Me.lblsensitive.Location = New System.Drawing.Point(312, 3)
        Me.lblsensitive.Name = "lblsensitive"
        Me.lblsensitive.Size = New System.Drawing.Size(16, 17)
        Me.lblsensitive.TabIndex = 199
        Me.lblsensitive.Text = "0"
        Me.lblsensitive.Visible = False
        '
        'lblmax
        '
        Me.lblmax.AutoSize = True
        Me.lblmax.Location = New System.Drawing.Point(289, 2)
        Me.lblmax.Name = "lblmax"
        Me.lblmax.Size = New System.Drawing.Size(16, 17)
        Me.lblmax.TabIndex = 198
        Me.lblmax.Text = "0"
        Me.lblmax.Visible = False
        '
        'lblmin
        '
        Me.lblmin.AutoSize = True
        Me.lblmin.Location = New System.Drawing.Point(259, 2)
        Me.lblmin.Name = "lblmin"
        Me.lblmin.Size = New System.Drawing.Size(16, 17)
        Me.lblmin.TabIndex = 197
        Me.lblmin.Text = "0"
        Me.lblmin.Visible = False
        '
        'cbomeslno
        '
        Me.cbomeslno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbomeslno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbomeslno.FormattingEnabled = True
        Me.cbomeslno.Location = New System.Drawing.Point(215, 22)
        Me.cbomeslno.Name = "cbomeslno"
        Me.cbomeslno.Size = New System.Drawing.Size(102, 25)
        Me.cbomeslno.TabIndex = 2
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cbowaranty)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Location = New System.Drawing.Point(762, -6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(124, 54)
        Me.GroupBox9.TabIndex = 195
        Me.GroupBox9.TabStop = False
        '
        'cbowaranty
        '
        Me.cbowaranty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbowaranty.FormattingEnabled = True
        Me.cbowaranty.Items.AddRange(New Object() {"Onsite", "Offsite"})
        Me.cbowaranty.Location = New System.Drawing.Point(5, 25)
        Me.cbowaranty.Name = "cbowaranty"
        Me.cbowaranty.Size = New System.Drawing.Size(98, 25)
        Me.cbowaranty.TabIndex = 0
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(0, 6)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(109, 17)
        Me.Label36.TabIndex = 19
        Me.Label36.Text = "Warranty Status"
        '
        'cboModel
        '
        Me.cboModel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboModel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboModel.FormattingEnabled = True
        Me.cboModel.Location = New System.Drawing.Point(129, 22)
        Me.cboModel.Name = "cboModel"
        Me.cboModel.Size = New System.Drawing.Size(80, 25)
        Me.cboModel.TabIndex = 1
        '
        'cboCompany
        '
        Me.cboCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCompany.FormattingEnabled = True
        Me.cboCompany.Location = New System.Drawing.Point(4, 22)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(120, 25)
        Me.cboCompany.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.BackgroundImage = CType(resources.GetObject("btnAdd.BackgroundImage"), System.Drawing.Image)
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAdd.Location = New System.Drawing.Point(892, 17)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(55, 25)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'dgv
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnRemove, Me.colItemSlno, Me.colManufacturar, Me.col, Me.colSlno, Me.colCapacity, Me.colGuaranty, Me.colPrice, Me.colTax, Me.colTaxAmt, Me.colNetAmt, Me.colStampDate, Me.colcert, Me.colwarantystatus, Me.colmin, Me.colmax, Me.Colsensi, Me.colClass, Me.colMachineID, Me.colLmo, Me.colOffice, Me.colCircle, Me.colCGST, Me.colSGST, Me.colcgstamt, Me.colsgstamt, Me.colcess})
        Me.dgv.Location = New System.Drawing.Point(3, 260)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(963, 147)
        Me.dgv.TabIndex = 159
        '
        'btnRemove
        '
        Me.btnRemove.DataPropertyName = "btnRemove"
        Me.btnRemove.HeaderText = ""
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseColumnTextForButtonValue = True
        Me.btnRemove.Width = 60
        '
        'colItemSlno
        '
        Me.colItemSlno.HeaderText = "Slno"
        Me.colItemSlno.Name = "colItemSlno"
        Me.colItemSlno.ReadOnly = True
        Me.colItemSlno.Width = 50
        '
        'colManufacturar
        '
        Me.colManufacturar.HeaderText = "Make"
        Me.colManufacturar.Name = "colManufacturar"
        Me.colManufacturar.ReadOnly = True
        Me.colManufacturar.Width = 125
        '
        'col
        '
        Me.col.HeaderText = "Model"
        Me.col.Name = "col"
        Me.col.ReadOnly = True
        Me.col.Width = 125
        '
        'colSlno
        '
        Me.colSlno.HeaderText = "MeSlNo"
        Me.colSlno.Name = "colSlno"
        Me.colSlno.ReadOnly = True
        Me.colSlno.Width = 125
        '
        'colCapacity
        '
        Me.colCapacity.HeaderText = "Capacity"
        Me.colCapacity.Name = "colCapacity"
        Me.colCapacity.ReadOnly = True
        Me.colCapacity.Width = 70
        '
        'colGuaranty
        '
        Me.colGuaranty.HeaderText = "Guaranty"
        Me.colGuaranty.Name = "colGuaranty"
        Me.colGuaranty.ReadOnly = True
        Me.colGuaranty.Width = 70
        '
        'colPrice
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle6
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.ReadOnly = True
        '
        'colTax
        '
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colTax.DefaultCellStyle = DataGridViewCellStyle7
        Me.colTax.HeaderText = "Tax(%)"
        Me.colTax.Name = "colTax"
        Me.colTax.ReadOnly = True
        Me.colTax.Width = 60
        '
        'colTaxAmt
        '
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.colTaxAmt.DefaultCellStyle = DataGridViewCellStyle8
        Me.colTaxAmt.HeaderText = "Tax"
        Me.colTaxAmt.Name = "colTaxAmt"
        Me.colTaxAmt.ReadOnly = True
        '
        'colNetAmt
        '
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.colNetAmt.DefaultCellStyle = DataGridViewCellStyle9
        Me.colNetAmt.HeaderText = "Net Value"
        Me.colNetAmt.Name = "colNetAmt"
        Me.colNetAmt.ReadOnly = True
        '
        'colStampDate
        '
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.colStampDate.DefaultCellStyle = DataGridViewCellStyle10
        Me.colStampDate.HeaderText = "Stamped Date"
        Me.colStampDate.Name = "colStampDate"
        Me.colStampDate.ReadOnly = True
        Me.colStampDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colcert
        '
        Me.colcert.HeaderText = "CertNo"
        Me.colcert.Name = "colcert"
        Me.colcert.ReadOnly = True
        '
        'colwarantystatus
        '
        Me.colwarantystatus.HeaderText = "WarrantyStatus"
        Me.colwarantystatus.Name = "colwarantystatus"
        Me.colwarantystatus.ReadOnly = True
        '
        'colmin
        '
        Me.colmin.HeaderText = "Minvalue"
        Me.colmin.Name = "colmin"
        Me.colmin.ReadOnly = True
        '
        'colmax
        '
        Me.colmax.HeaderText = "Max Value"
        Me.colmax.Name = "colmax"
        Me.colmax.ReadOnly = True
        '
        'Colsensi
        '
        Me.Colsensi.HeaderText = "Sensitivity"
        Me.Colsensi.Name = "Colsensi"
        Me.Colsensi.ReadOnly = True
        '
        'colClass
        '
        Me.colClass.HeaderText = "Class"
        Me.colClass.Name = "colClass"
        Me.colClass.ReadOnly = True
        Me.colClass.Visible = False
        Me.colClass.Width = 200
        '
        'colMachineID
        '
        Me.colMachineID.HeaderText = "MachineID"
        Me.colMachineID.Name = "colMachineID"
        Me.colMachineID.ReadOnly = True
        '
        'colLmo
        '
        Me.colLmo.HeaderText = "LMO"
        Me.colLmo.Name = "colLmo"
        Me.colLmo.ReadOnly = True
        '
        'colOffice
        '
        Me.colOffice.HeaderText = "lMO Office"
        Me.colOffice.Name = "colOffice"
        Me.colOffice.ReadOnly = True
        '
        'colCircle
        '
        Me.colCircle.HeaderText = "Circle"
        Me.colCircle.Name = "colCircle"
        Me.colCircle.ReadOnly = True
        '
        'colCGST
        '
        Me.colCGST.HeaderText = "CGST %"
        Me.colCGST.Name = "colCGST"
        '
        'colSGST
        '
        Me.colSGST.HeaderText = "SGST %"
        Me.colSGST.Name = "colSGST"
        '
        'colcgstamt
        '
        Me.colcgstamt.HeaderText = "CGT Amt"
        Me.colcgstamt.Name = "colcgstamt"
        '
        'colsgstamt
        '
        Me.colsgstamt.HeaderText = "SGST Amt"
        Me.colsgstamt.Name = "colsgstamt"
        '
        'colcess
        '
        Me.colcess.HeaderText = "KFC"
        Me.colcess.Name = "colcess"
        '
        'txtoldbalance
        '
        Me.txtoldbalance.Location = New System.Drawing.Point(93, 442)
        Me.txtoldbalance.Name = "txtoldbalance"
        Me.txtoldbalance.ReadOnly = True
        Me.txtoldbalance.Size = New System.Drawing.Size(79, 25)
        Me.txtoldbalance.TabIndex = 188
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(3, 445)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 17)
        Me.Label23.TabIndex = 187
        Me.Label23.Text = "Old Balance :"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.txtOtStamping)
        Me.GroupBox7.Controls.Add(Me.txtRounding)
        Me.GroupBox7.Controls.Add(Me.lblRounded)
        Me.GroupBox7.Controls.Add(Me.txtForward)
        Me.GroupBox7.Controls.Add(Me.lblForward)
        Me.GroupBox7.Controls.Add(Me.txtBillAmt)
        Me.GroupBox7.Controls.Add(Me.GroupBox10)
        Me.GroupBox7.Controls.Add(Me.txtBalAmt)
        Me.GroupBox7.Controls.Add(Me.txtcno)
        Me.GroupBox7.Controls.Add(Me.txtcamt)
        Me.GroupBox7.Controls.Add(Me.txtPaidAmt)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.cboaccno)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.cbobranch)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.dtpchdate)
        Me.GroupBox7.Controls.Add(Me.cbobank)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.btnmodify)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.btnReprint)
        Me.GroupBox7.Controls.Add(Me.btnSubmit)
        Me.GroupBox7.Controls.Add(Me.btnclear)
        Me.GroupBox7.Controls.Add(Me.btnprint)
        Me.GroupBox7.Location = New System.Drawing.Point(367, 413)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(599, 193)
        Me.GroupBox7.TabIndex = 184
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "                                                  Payment Details"
        '
        'txtOtStamping
        '
        Me.txtOtStamping.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtOtStamping.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtOtStamping.Location = New System.Drawing.Point(471, 127)
        Me.txtOtStamping.Name = "txtOtStamping"
        Me.txtOtStamping.Size = New System.Drawing.Size(115, 25)
        Me.txtOtStamping.TabIndex = 253
        Me.txtOtStamping.Visible = False
        '
        'txtRounding
        '
        Me.txtRounding.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtRounding.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtRounding.Location = New System.Drawing.Point(266, 128)
        Me.txtRounding.Name = "txtRounding"
        Me.txtRounding.Size = New System.Drawing.Size(86, 25)
        Me.txtRounding.TabIndex = 251
        '
        'lblRounded
        '
        Me.lblRounded.AutoSize = True
        Me.lblRounded.BackColor = System.Drawing.Color.Transparent
        Me.lblRounded.Location = New System.Drawing.Point(188, 129)
        Me.lblRounded.Name = "lblRounded"
        Me.lblRounded.Size = New System.Drawing.Size(71, 17)
        Me.lblRounded.TabIndex = 250
        Me.lblRounded.Text = "Rounded :"
        '
        'txtForward
        '
        Me.txtForward.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtForward.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtForward.Location = New System.Drawing.Point(266, 100)
        Me.txtForward.Name = "txtForward"
        Me.txtForward.Size = New System.Drawing.Size(86, 25)
        Me.txtForward.TabIndex = 249
        Me.txtForward.Visible = False
        '
        'lblForward
        '
        Me.lblForward.AutoSize = True
        Me.lblForward.BackColor = System.Drawing.Color.Transparent
        Me.lblForward.Location = New System.Drawing.Point(179, 101)
        Me.lblForward.Name = "lblForward"
        Me.lblForward.Size = New System.Drawing.Size(88, 17)
        Me.lblForward.TabIndex = 248
        Me.lblForward.Text = "Forwarding :"
        Me.lblForward.Visible = False
        '
        'txtBillAmt
        '
        Me.txtBillAmt.BackColor = System.Drawing.SystemColors.MenuText
        Me.txtBillAmt.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillAmt.ForeColor = System.Drawing.Color.White
        Me.txtBillAmt.Location = New System.Drawing.Point(266, 18)
        Me.txtBillAmt.Name = "txtBillAmt"
        Me.txtBillAmt.ReadOnly = True
        Me.txtBillAmt.Size = New System.Drawing.Size(85, 26)
        Me.txtBillAmt.TabIndex = 247
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label53)
        Me.GroupBox10.Controls.Add(Me.lblOther)
        Me.GroupBox10.Controls.Add(Me.txtinstallamt)
        Me.GroupBox10.Controls.Add(Me.Label38)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Controls.Add(Me.cbomode)
        Me.GroupBox10.Controls.Add(Me.Label39)
        Me.GroupBox10.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox10.Controls.Add(Me.txtpayday)
        Me.GroupBox10.Location = New System.Drawing.Point(357, -4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(239, 163)
        Me.GroupBox10.TabIndex = 186
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Balance Payment Details"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(74, 51)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 17)
        Me.Label53.TabIndex = 198
        Me.Label53.Text = "Day :"
        '
        'lblOther
        '
        Me.lblOther.AutoSize = True
        Me.lblOther.BackColor = System.Drawing.Color.Transparent
        Me.lblOther.Location = New System.Drawing.Point(6, 132)
        Me.lblOther.Name = "lblOther"
        Me.lblOther.Size = New System.Drawing.Size(112, 17)
        Me.lblOther.TabIndex = 252
        Me.lblOther.Text = "Other Stamping :"
        Me.lblOther.Visible = False
        '
        'txtinstallamt
        '
        Me.txtinstallamt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtinstallamt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtinstallamt.Location = New System.Drawing.Point(114, 103)
        Me.txtinstallamt.Name = "txtinstallamt"
        Me.txtinstallamt.Size = New System.Drawing.Size(115, 25)
        Me.txtinstallamt.TabIndex = 187
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(1, 107)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(115, 17)
        Me.Label38.TabIndex = 197
        Me.Label38.Text = "Installment Amt :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(16, 79)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(99, 17)
        Me.Label37.TabIndex = 194
        Me.Label37.Text = "Payment Day :"
        '
        'cbomode
        '
        Me.cbomode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomode.FormattingEnabled = True
        Me.cbomode.Items.AddRange(New Object() {"Weekly", "Monthly"})
        Me.cbomode.Location = New System.Drawing.Point(115, 20)
        Me.cbomode.Name = "cbomode"
        Me.cbomode.Size = New System.Drawing.Size(114, 25)
        Me.cbomode.TabIndex = 193
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(5, 25)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(109, 17)
        Me.Label39.TabIndex = 192
        Me.Label39.Text = "Payment Mode :"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(114, 76)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(115, 25)
        Me.DateTimePicker1.TabIndex = 195
        '
        'txtpayday
        '
        Me.txtpayday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtpayday.FormattingEnabled = True
        Me.txtpayday.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.txtpayday.Location = New System.Drawing.Point(115, 48)
        Me.txtpayday.Name = "txtpayday"
        Me.txtpayday.Size = New System.Drawing.Size(114, 25)
        Me.txtpayday.TabIndex = 196
        '
        'txtBalAmt
        '
        Me.txtBalAmt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtBalAmt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtBalAmt.Location = New System.Drawing.Point(266, 72)
        Me.txtBalAmt.Name = "txtBalAmt"
        Me.txtBalAmt.ReadOnly = True
        Me.txtBalAmt.Size = New System.Drawing.Size(86, 25)
        Me.txtBalAmt.TabIndex = 185
        '
        'txtcno
        '
        Me.txtcno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcno.Location = New System.Drawing.Point(55, 98)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.Size = New System.Drawing.Size(104, 25)
        Me.txtcno.TabIndex = 98
        '
        'txtcamt
        '
        Me.txtcamt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcamt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcamt.Location = New System.Drawing.Point(55, 154)
        Me.txtcamt.Name = "txtcamt"
        Me.txtcamt.Size = New System.Drawing.Size(104, 25)
        Me.txtcamt.TabIndex = 238
        '
        'txtPaidAmt
        '
        Me.txtPaidAmt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtPaidAmt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPaidAmt.Location = New System.Drawing.Point(265, 45)
        Me.txtPaidAmt.Name = "txtPaidAmt"
        Me.txtPaidAmt.Size = New System.Drawing.Size(86, 25)
        Me.txtPaidAmt.TabIndex = 184
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(8, 25)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 17)
        Me.Label33.TabIndex = 181
        Me.Label33.Text = "Bank :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(25, -1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 17)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Cheque Details "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(14, 156)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 17)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Amt :"
        '
        'cboaccno
        '
        Me.cboaccno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboaccno.FormattingEnabled = True
        Me.cboaccno.Location = New System.Drawing.Point(56, 72)
        Me.cboaccno.Name = "cboaccno"
        Me.cboaccno.Size = New System.Drawing.Size(103, 25)
        Me.cboaccno.TabIndex = 241
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(-2, 49)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(57, 17)
        Me.Label49.TabIndex = 242
        Me.Label49.Text = "Branch:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(1, 101)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(54, 17)
        Me.Label52.TabIndex = 235
        Me.Label52.Text = "ChqNo:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(-1, 76)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(56, 17)
        Me.Label50.TabIndex = 239
        Me.Label50.Text = "Acc No:"
        '
        'cbobranch
        '
        Me.cbobranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobranch.FormattingEnabled = True
        Me.cbobranch.Location = New System.Drawing.Point(56, 44)
        Me.cbobranch.Name = "cbobranch"
        Me.cbobranch.Size = New System.Drawing.Size(103, 25)
        Me.cbobranch.TabIndex = 243
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(175, 73)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 17)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Balance Amt :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(174, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 17)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Paid amount :"
        '
        'dtpchdate
        '
        Me.dtpchdate.CalendarFont = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpchdate.Location = New System.Drawing.Point(56, 126)
        Me.dtpchdate.Name = "dtpchdate"
        Me.dtpchdate.Size = New System.Drawing.Size(103, 25)
        Me.dtpchdate.TabIndex = 111
        '
        'cbobank
        '
        Me.cbobank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobank.FormattingEnabled = True
        Me.cbobank.Location = New System.Drawing.Point(56, 18)
        Me.cbobank.Name = "cbobank"
        Me.cbobank.Size = New System.Drawing.Size(103, 25)
        Me.cbobank.TabIndex = 240
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(11, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 17)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = "Date :"
        '
        'btnmodify
        '
        Me.btnmodify.BackgroundImage = CType(resources.GetObject("btnmodify.BackgroundImage"), System.Drawing.Image)
        Me.btnmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodify.Location = New System.Drawing.Point(523, 165)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(63, 25)
        Me.btnmodify.TabIndex = 180
        Me.btnmodify.Text = "&Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(172, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 17)
        Me.Label13.TabIndex = 106
        Me.Label13.Text = "Grant Total :"
        '
        'btnReprint
        '
        Me.btnReprint.BackgroundImage = CType(resources.GetObject("btnReprint.BackgroundImage"), System.Drawing.Image)
        Me.btnReprint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReprint.Location = New System.Drawing.Point(459, 165)
        Me.btnReprint.Name = "btnReprint"
        Me.btnReprint.Size = New System.Drawing.Size(63, 25)
        Me.btnReprint.TabIndex = 176
        Me.btnReprint.Text = "&Reprint"
        Me.btnReprint.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.BackgroundImage = CType(resources.GetObject("btnSubmit.BackgroundImage"), System.Drawing.Image)
        Me.btnSubmit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSubmit.Location = New System.Drawing.Point(270, 165)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(63, 25)
        Me.btnSubmit.TabIndex = 150
        Me.btnSubmit.Text = "&Save"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnclear
        '
        Me.btnclear.BackgroundImage = CType(resources.GetObject("btnclear.BackgroundImage"), System.Drawing.Image)
        Me.btnclear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnclear.Location = New System.Drawing.Point(396, 165)
        Me.btnclear.Name = "btnclear"
        Me.btnclear.Size = New System.Drawing.Size(63, 25)
        Me.btnclear.TabIndex = 175
        Me.btnclear.Text = "&Clear"
        Me.btnclear.UseVisualStyleBackColor = True
        '
        'btnprint
        '
        Me.btnprint.BackgroundImage = CType(resources.GetObject("btnprint.BackgroundImage"), System.Drawing.Image)
        Me.btnprint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnprint.Location = New System.Drawing.Point(333, 165)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(63, 25)
        Me.btnprint.TabIndex = 174
        Me.btnprint.Text = "&Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'txtcbal
        '
        Me.txtcbal.Location = New System.Drawing.Point(265, 562)
        Me.txtcbal.Name = "txtcbal"
        Me.txtcbal.Size = New System.Drawing.Size(96, 25)
        Me.txtcbal.TabIndex = 245
        Me.txtcbal.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(187, 564)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(74, 17)
        Me.Label47.TabIndex = 246
        Me.Label47.Text = "Bank Balc:"
        Me.Label47.Visible = False
        '
        'txtGtot
        '
        Me.txtGtot.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtGtot.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtGtot.Location = New System.Drawing.Point(270, 413)
        Me.txtGtot.Name = "txtGtot"
        Me.txtGtot.ReadOnly = True
        Me.txtGtot.Size = New System.Drawing.Size(86, 25)
        Me.txtGtot.TabIndex = 183
        Me.txtGtot.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(22, 473)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 17)
        Me.Label15.TabIndex = 181
        Me.Label15.Text = "Net Amt :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(-3, 532)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 17)
        Me.Label17.TabIndex = 185
        Me.Label17.Text = "Net Tax Amt :"
        '
        'txtdiscount
        '
        Me.txtdiscount.Location = New System.Drawing.Point(114, 557)
        Me.txtdiscount.Name = "txtdiscount"
        Me.txtdiscount.Size = New System.Drawing.Size(58, 25)
        Me.txtdiscount.TabIndex = 190
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(43, 562)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 17)
        Me.Label34.TabIndex = 189
        Me.Label34.Text = "Discount :"
        '
        'txtTotal
        '
        Me.txtTotal.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtTotal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTotal.Location = New System.Drawing.Point(97, 472)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(74, 25)
        Me.txtTotal.TabIndex = 191
        Me.txtTotal.Text = "0"
        Me.txtTotal.Visible = False
        '
        'txtCess
        '
        Me.txtCess.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCess.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCess.Location = New System.Drawing.Point(93, 413)
        Me.txtCess.Name = "txtCess"
        Me.txtCess.ReadOnly = True
        Me.txtCess.Size = New System.Drawing.Size(79, 25)
        Me.txtCess.TabIndex = 193
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(50, 416)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 17)
        Me.Label35.TabIndex = 192
        Me.Label35.Text = "KFC :"
        '
        'txtTaxAmt
        '
        Me.txtTaxAmt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtTaxAmt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTaxAmt.Location = New System.Drawing.Point(88, 528)
        Me.txtTaxAmt.Name = "txtTaxAmt"
        Me.txtTaxAmt.ReadOnly = True
        Me.txtTaxAmt.Size = New System.Drawing.Size(82, 25)
        Me.txtTaxAmt.TabIndex = 194
        '
        'lbltype
        '
        Me.lbltype.AutoSize = True
        Me.lbltype.BackColor = System.Drawing.Color.Transparent
        Me.lbltype.ForeColor = System.Drawing.Color.Red
        Me.lbltype.Location = New System.Drawing.Point(197, 13)
        Me.lbltype.Name = "lbltype"
        Me.lbltype.Size = New System.Drawing.Size(24, 17)
        Me.lbltype.TabIndex = 131
        Me.lbltype.Text = "11"
        '
        'cboexchange
        '
        Me.cboexchange.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboexchange.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboexchange.FormattingEnabled = True
        Me.cboexchange.Items.AddRange(New Object() {"Ex", "Dis"})
        Me.cboexchange.Location = New System.Drawing.Point(-1, 559)
        Me.cboexchange.Name = "cboexchange"
        Me.cboexchange.Size = New System.Drawing.Size(44, 25)
        Me.cboexchange.TabIndex = 196
        '
        'cmbchoice
        '
        Me.cmbchoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbchoice.FormattingEnabled = True
        Me.cmbchoice.Items.AddRange(New Object() {"Local", "Other State"})
        Me.cmbchoice.Location = New System.Drawing.Point(301, 14)
        Me.cmbchoice.Name = "cmbchoice"
        Me.cmbchoice.Size = New System.Drawing.Size(151, 25)
        Me.cmbchoice.TabIndex = 0
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(222, 17)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(78, 17)
        Me.Label42.TabIndex = 197
        Me.Label42.Text = "Sale Status:"
        '
        'txtFright
        '
        Me.txtFright.Location = New System.Drawing.Point(97, 586)
        Me.txtFright.Name = "txtFright"
        Me.txtFright.Size = New System.Drawing.Size(75, 25)
        Me.txtFright.TabIndex = 202
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(34, 590)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(60, 17)
        Me.Label43.TabIndex = 201
        Me.Label43.Text = "Freight :"
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.Location = New System.Drawing.Point(198, 369)
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Size = New System.Drawing.Size(89, 25)
        Me.txtCreditLimit.TabIndex = 203
        Me.txtCreditLimit.Visible = False
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(698, 365)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(193, 25)
        Me.txtfyear.TabIndex = 216
        Me.txtfyear.Visible = False
        '
        'lblid
        '
        Me.lblid.AutoSize = True
        Me.lblid.BackColor = System.Drawing.Color.Transparent
        Me.lblid.Location = New System.Drawing.Point(702, 28)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(16, 17)
        Me.lblid.TabIndex = 219
        Me.lblid.Text = "0"
        Me.lblid.Visible = False
        '
        'txtmodpamt
        '
        Me.txtmodpamt.Location = New System.Drawing.Point(343, 337)
        Me.txtmodpamt.Name = "txtmodpamt"
        Me.txtmodpamt.Size = New System.Drawing.Size(41, 25)
        Me.txtmodpamt.TabIndex = 217
        Me.txtmodpamt.Visible = False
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
        Me.GroupBox8.Location = New System.Drawing.Point(175, 420)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(186, 107)
        Me.GroupBox8.TabIndex = 187
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Mode of Payment"
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.AnimationTime = 500
        '
        '
        '
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.Controls.Add(Me.rb6)
        Me.ExpandablePanel1.Controls.Add(Me.rb5)
        Me.ExpandablePanel1.Expanded = False
        Me.ExpandablePanel1.ExpandedBounds = New System.Drawing.Rectangle(51, 56, 137, 55)
        Me.ExpandablePanel1.Location = New System.Drawing.Point(51, 56)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(137, 23)
        '
        '
        '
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
        Me.rb4.Location = New System.Drawing.Point(1, 58)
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
        Me.Label44.Location = New System.Drawing.Point(51, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(12, 22)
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
        Me.rb1.Location = New System.Drawing.Point(1, 26)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(55, 21)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Cash"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(185, 536)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(74, 17)
        Me.Label46.TabIndex = 248
        Me.Label46.Text = "Cash Balc :"
        Me.Label46.Visible = False
        '
        'txtcashbal
        '
        Me.txtcashbal.Location = New System.Drawing.Point(265, 534)
        Me.txtcashbal.Name = "txtcashbal"
        Me.txtcashbal.ReadOnly = True
        Me.txtcashbal.Size = New System.Drawing.Size(96, 25)
        Me.txtcashbal.TabIndex = 247
        Me.txtcashbal.Visible = False
        '
        'txtcheque
        '
        Me.txtcheque.Location = New System.Drawing.Point(389, 337)
        Me.txtcheque.Name = "txtcheque"
        Me.txtcheque.Size = New System.Drawing.Size(44, 25)
        Me.txtcheque.TabIndex = 252
        Me.txtcheque.Visible = False
        '
        'txtoeid
        '
        Me.txtoeid.Location = New System.Drawing.Point(285, 337)
        Me.txtoeid.Name = "txtoeid"
        Me.txtoeid.Size = New System.Drawing.Size(54, 25)
        Me.txtoeid.TabIndex = 251
        Me.txtoeid.Visible = False
        '
        'txtmodacno
        '
        Me.txtmodacno.Location = New System.Drawing.Point(438, 337)
        Me.txtmodacno.Name = "txtmodacno"
        Me.txtmodacno.Size = New System.Drawing.Size(55, 25)
        Me.txtmodacno.TabIndex = 250
        Me.txtmodacno.Visible = False
        '
        'txtnetAmt
        '
        Me.txtnetAmt.Location = New System.Drawing.Point(93, 471)
        Me.txtnetAmt.Name = "txtnetAmt"
        Me.txtnetAmt.ReadOnly = True
        Me.txtnetAmt.Size = New System.Drawing.Size(79, 25)
        Me.txtnetAmt.TabIndex = 253
        Me.txtnetAmt.Text = "0"
        '
        'txtmodchamt
        '
        Me.txtmodchamt.Location = New System.Drawing.Point(498, 337)
        Me.txtmodchamt.Name = "txtmodchamt"
        Me.txtmodchamt.Size = New System.Drawing.Size(54, 25)
        Me.txtmodchamt.TabIndex = 254
        Me.txtmodchamt.Visible = False
        '
        'txtbillno
        '
        Me.txtbillno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtbillno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtbillno.Location = New System.Drawing.Point(156, 32)
        Me.txtbillno.Name = "txtbillno"
        Me.txtbillno.Size = New System.Drawing.Size(76, 25)
        Me.txtbillno.TabIndex = 131
        '
        'btnTeller
        '
        Me.btnTeller.BackgroundImage = CType(resources.GetObject("btnTeller.BackgroundImage"), System.Drawing.Image)
        Me.btnTeller.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTeller.Location = New System.Drawing.Point(175, 598)
        Me.btnTeller.Name = "btnTeller"
        Me.btnTeller.Size = New System.Drawing.Size(63, 25)
        Me.btnTeller.TabIndex = 254
        Me.btnTeller.Text = "&Teller"
        Me.btnTeller.UseVisualStyleBackColor = True
        Me.btnTeller.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label54.Location = New System.Drawing.Point(202, -1)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(393, 14)
        Me.Label54.TabIndex = 255
        Me.Label54.Text = "* Click Reprint and type Invoice No and press Enter Key to Reprint/Modify"
        '
        'ExpandablePanel2
        '
        '
        '
        '
        Me.ExpandablePanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ExpandablePanel2.Controls.Add(Me.Label40)
        Me.ExpandablePanel2.Controls.Add(Me.Label55)
        Me.ExpandablePanel2.Controls.Add(Me.Label56)
        Me.ExpandablePanel2.Controls.Add(Me.Label57)
        Me.ExpandablePanel2.Controls.Add(Me.Label58)
        Me.ExpandablePanel2.Expanded = False
        Me.ExpandablePanel2.ExpandedBounds = New System.Drawing.Rectangle(869, -1, 102, 123)
        Me.ExpandablePanel2.Location = New System.Drawing.Point(869, -1)
        Me.ExpandablePanel2.Name = "ExpandablePanel2"
        Me.ExpandablePanel2.Size = New System.Drawing.Size(102, 26)
        '
        '
        '
        Me.ExpandablePanel2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel2.Style.GradientAngle = 90
        Me.ExpandablePanel2.TabIndex = 256
        Me.ExpandablePanel2.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel2.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel2.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel2.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel2.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel2.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel2.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel2.TitleText = "Shortcuts"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.YellowGreen
        Me.Label40.Location = New System.Drawing.Point(4, 66)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(78, 15)
        Me.Label40.TabIndex = 229
        Me.Label40.Text = "Alt+s=>SAVE"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.YellowGreen
        Me.Label55.Location = New System.Drawing.Point(0, 104)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(101, 15)
        Me.Label55.TabIndex = 231
        Me.Label55.Text = "Alt+r=>REFRESH"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.YellowGreen
        Me.Label56.Location = New System.Drawing.Point(1, 29)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(98, 15)
        Me.Label56.TabIndex = 137
        Me.Label56.Text = "ctrl+d=>Disount"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.YellowGreen
        Me.Label57.Location = New System.Drawing.Point(-1, 85)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(102, 15)
        Me.Label57.TabIndex = 230
        Me.Label57.Text = "Alt+m=>MODIFY"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.YellowGreen
        Me.Label58.Location = New System.Drawing.Point(3, 48)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(76, 15)
        Me.Label58.TabIndex = 137
        Me.Label58.Text = "Alt+a=>ADD"
        '
        'lblMachineID
        '
        Me.lblMachineID.AutoSize = True
        Me.lblMachineID.BackColor = System.Drawing.Color.Transparent
        Me.lblMachineID.Location = New System.Drawing.Point(850, 33)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(109, 17)
        Me.lblMachineID.TabIndex = 20
        Me.lblMachineID.Text = "Warranty Status"
        Me.lblMachineID.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(-3, 504)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(78, 17)
        Me.Label60.TabIndex = 294
        Me.Label60.Text = "CGST|SGST"
        '
        'txtsgstt
        '
        Me.txtsgstt.Location = New System.Drawing.Point(123, 501)
        Me.txtsgstt.Name = "txtsgstt"
        Me.txtsgstt.ReadOnly = True
        Me.txtsgstt.Size = New System.Drawing.Size(48, 25)
        Me.txtsgstt.TabIndex = 293
        '
        'txtcgstt
        '
        Me.txtcgstt.Location = New System.Drawing.Point(74, 501)
        Me.txtcgstt.Name = "txtcgstt"
        Me.txtcgstt.ReadOnly = True
        Me.txtcgstt.Size = New System.Drawing.Size(48, 25)
        Me.txtcgstt.TabIndex = 292
        '
        'chkclass
        '
        Me.chkclass.AutoSize = True
        Me.chkclass.Location = New System.Drawing.Point(401, 598)
        Me.chkclass.Name = "chkclass"
        Me.chkclass.Size = New System.Drawing.Size(125, 21)
        Me.chkclass.TabIndex = 254
        Me.chkclass.Text = "Print with Class"
        Me.chkclass.UseVisualStyleBackColor = True
        '
        'ProgressBackgroundForOnline1
        '
        Me.ProgressBackgroundForOnline1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBackgroundForOnline1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBackgroundForOnline1.ComplaintRecords = False
        Me.ProgressBackgroundForOnline1.customerrecords = True
        Me.ProgressBackgroundForOnline1.EnggStock = False
        Me.ProgressBackgroundForOnline1.Font = New System.Drawing.Font("Californian FB", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBackgroundForOnline1.Location = New System.Drawing.Point(3, 629)
        Me.ProgressBackgroundForOnline1.MachineHistory = True
        Me.ProgressBackgroundForOnline1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ProgressBackgroundForOnline1.Name = "ProgressBackgroundForOnline1"
        Me.ProgressBackgroundForOnline1.OnelineTable1 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable10 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable11 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable12 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable13 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable14 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable15 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable16 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable17 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable18 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable2 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable3 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable4 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable5 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable6 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable7 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable8 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable9 = Nothing
        Me.ProgressBackgroundForOnline1.ServiceDetails = False
        Me.ProgressBackgroundForOnline1.ServiceEngineer = False
        Me.ProgressBackgroundForOnline1.ServiceMaster = False
        Me.ProgressBackgroundForOnline1.ServiceSpares = False
        Me.ProgressBackgroundForOnline1.Size = New System.Drawing.Size(961, 21)
        Me.ProgressBackgroundForOnline1.StampingDetails = True
        Me.ProgressBackgroundForOnline1.TabIndex = 295
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(705, 49)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(11, 17)
        Me.lblModel.TabIndex = 296
        Me.lblModel.Text = "."
        '
        'machinesalesentry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(973, 651)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.ProgressBackgroundForOnline1)
        Me.Controls.Add(Me.chkclass)
        Me.Controls.Add(Me.dtpPaydate)
        Me.Controls.Add(Me.txtsgstt)
        Me.Controls.Add(Me.txtcgstt)
        Me.Controls.Add(Me.lblMachineID)
        Me.Controls.Add(Me.ExpandablePanel2)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.btnTeller)
        Me.Controls.Add(Me.txtbillno)
        Me.Controls.Add(Me.txtmodchamt)
        Me.Controls.Add(Me.txtnetAmt)
        Me.Controls.Add(Me.txtcbal)
        Me.Controls.Add(Me.txtcheque)
        Me.Controls.Add(Me.txtoeid)
        Me.Controls.Add(Me.txtmodacno)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtcashbal)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.txtmodpamt)
        Me.Controls.Add(Me.txtGtot)
        Me.Controls.Add(Me.cboSaleType)
        Me.Controls.Add(Me.lblid)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.txtCreditLimit)
        Me.Controls.Add(Me.txtFright)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.cmbchoice)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.cboexchange)
        Me.Controls.Add(Me.lbltype)
        Me.Controls.Add(Me.txtTaxAmt)
        Me.Controls.Add(Me.txtCess)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.txtdiscount)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtoldbalance)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cboexecutive)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtsaletype)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.Label60)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "machinesalesentry"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        Me.ExpandablePanel2.ResumeLayout(False)
        Me.ExpandablePanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
