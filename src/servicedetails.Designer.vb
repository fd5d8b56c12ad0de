Partial Class servicedetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(servicedetails))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgviewspare = New System.Windows.Forms.DataGridView()
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colserviceno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCust = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coladdress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colplace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colphone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cxolComapny = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComplaint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwithspare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwarantystatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcomplaintdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRctNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMachineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rbno = New System.Windows.Forms.RadioButton()
        Me.rbyes = New System.Windows.Forms.RadioButton()
        Me.dgviewspares = New System.Windows.Forms.DataGridView()
        Me.bntremove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colqty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBatchcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblquantity = New System.Windows.Forms.Label()
        Me.txtquantity = New System.Windows.Forms.TextBox()
        Me.txtservicecharge = New System.Windows.Forms.TextBox()
        Me.txttotalamount = New System.Windows.Forms.TextBox()
        Me.lbltotamt = New System.Windows.Forms.Label()
        Me.lblspare = New System.Windows.Forms.Label()
        Me.cmbspare = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcustname = New System.Windows.Forms.TextBox()
        Me.txtPlace = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.lblphone = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbno1 = New System.Windows.Forms.RadioButton()
        Me.rbyes1 = New System.Windows.Forms.RadioButton()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtcomplaint = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblscharge = New System.Windows.Forms.Label()
        Me.lblcno = New System.Windows.Forms.Label()
        Me.lblsno = New System.Windows.Forms.Label()
        Me.dtppDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtcustaddress = New System.Windows.Forms.TextBox()
        Me.txtmeslno = New System.Windows.Forms.TextBox()
        Me.txtcno = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtverification = New System.Windows.Forms.TextBox()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cbobcode = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtsparecost = New System.Windows.Forms.TextBox()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bntadd = New System.Windows.Forms.Button()
        Me.bntcompleted = New System.Windows.Forms.Button()
        Me.btnReprint = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.txtmodTotal = New System.Windows.Forms.TextBox()
        Me.cmbSubcategory = New System.Windows.Forms.ComboBox()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblEngg = New System.Windows.Forms.Label()
        Me.lblIncentive = New System.Windows.Forms.Label()
        Me.txtIncentive = New System.Windows.Forms.TextBox()
        Me.cboModel = New System.Windows.Forms.ComboBox()
        Me.cboCompany = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnAmcAdd = New System.Windows.Forms.Button()
        Me.txtCmpNo = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtStampingQuarter = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtcapacity = New System.Windows.Forms.TextBox()
        Me.lblcap = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtlmoregion = New System.Windows.Forms.TextBox()
        Me.txtpanchayath = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtlmo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dtpstamp = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSlNo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbSearch = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lblMachineID = New System.Windows.Forms.Label()
        Me.lblOldMachineId = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ExpCtrl = New DevComponents.DotNetBar.ExpandablePanel()
        Me.txtSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dgvcmp = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.Column1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblRctNo = New System.Windows.Forms.Label()
        Me.lblTYpe = New System.Windows.Forms.Label()
        Me.DtCmpDate = New System.Windows.Forms.DateTimePicker()
        Me.ProgressBackgroundForOnline1 = New evleto.ProgressBackgroundForOnline()
        CType(Me.dgviewspare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgviewspares, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ExpCtrl, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.dgvcmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgviewspare
        '
        Me.dgviewspare.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgviewspare.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgviewspare.BackgroundColor = System.Drawing.SystemColors.ControlDark
        Me.dgviewspare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewspare.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.colserviceno, Me.colsname, Me.colCust, Me.coladdress, Me.colplace, Me.colphone, Me.cxolComapny, Me.colModel, Me.colslno, Me.colComplaint, Me.colcno, Me.colamc, Me.colwithspare, Me.colwarantystatus, Me.colcomplaintdate, Me.type, Me.colRctNo, Me.colMachineID})
        Me.dgviewspare.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dgviewspare.Location = New System.Drawing.Point(2, 110)
        Me.dgviewspare.Name = "dgviewspare"
        Me.dgviewspare.ReadOnly = True
        Me.dgviewspare.RowHeadersVisible = False
        Me.dgviewspare.Size = New System.Drawing.Size(988, 172)
        Me.dgviewspare.TabIndex = 0
        '
        'btnselect
        '
        Me.btnselect.DataPropertyName = "btnselect"
        Me.btnselect.HeaderText = ""
        Me.btnselect.Name = "btnselect"
        Me.btnselect.ReadOnly = True
        Me.btnselect.Text = ""
        Me.btnselect.Width = 80
        '
        'colserviceno
        '
        Me.colserviceno.HeaderText = "Service No"
        Me.colserviceno.Name = "colserviceno"
        Me.colserviceno.ReadOnly = True
        Me.colserviceno.Visible = False
        '
        'colsname
        '
        Me.colsname.HeaderText = "Engineer"
        Me.colsname.Name = "colsname"
        Me.colsname.ReadOnly = True
        Me.colsname.Visible = False
        '
        'colCust
        '
        Me.colCust.HeaderText = "Customer"
        Me.colCust.Name = "colCust"
        Me.colCust.ReadOnly = True
        Me.colCust.Visible = False
        Me.colCust.Width = 125
        '
        'coladdress
        '
        Me.coladdress.HeaderText = "Address"
        Me.coladdress.Name = "coladdress"
        Me.coladdress.ReadOnly = True
        Me.coladdress.Visible = False
        '
        'colplace
        '
        Me.colplace.HeaderText = "Place"
        Me.colplace.Name = "colplace"
        Me.colplace.ReadOnly = True
        Me.colplace.Visible = False
        '
        'colphone
        '
        Me.colphone.HeaderText = "Phone"
        Me.colphone.Name = "colphone"
        Me.colphone.ReadOnly = True
        Me.colphone.Visible = False
        '
        'cxolComapny
        '
        Me.cxolComapny.HeaderText = "Make"
        Me.cxolComapny.Name = "cxolComapny"
        Me.cxolComapny.ReadOnly = True
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        '
        'colslno
        '
        Me.colslno.HeaderText = "MeSlno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        '
        'colComplaint
        '
        Me.colComplaint.HeaderText = "Complaint"
        Me.colComplaint.Name = "colComplaint"
        Me.colComplaint.ReadOnly = True
        '
        'colcno
        '
        Me.colcno.HeaderText = "Cno"
        Me.colcno.Name = "colcno"
        Me.colcno.ReadOnly = True
        '
        'colamc
        '
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colamc.DefaultCellStyle = DataGridViewCellStyle7
        Me.colamc.HeaderText = "AmcDueDate"
        Me.colamc.Name = "colamc"
        Me.colamc.ReadOnly = True
        '
        'colwithspare
        '
        Me.colwithspare.HeaderText = "WithSpare"
        Me.colwithspare.Name = "colwithspare"
        Me.colwithspare.ReadOnly = True
        '
        'colwarantystatus
        '
        Me.colwarantystatus.HeaderText = "Warranty Status"
        Me.colwarantystatus.Name = "colwarantystatus"
        Me.colwarantystatus.ReadOnly = True
        Me.colwarantystatus.Width = 150
        '
        'colcomplaintdate
        '
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.colcomplaintdate.DefaultCellStyle = DataGridViewCellStyle8
        Me.colcomplaintdate.HeaderText = "Complaintdate"
        Me.colcomplaintdate.Name = "colcomplaintdate"
        Me.colcomplaintdate.ReadOnly = True
        '
        'type
        '
        Me.type.HeaderText = "Type"
        Me.type.Name = "type"
        Me.type.ReadOnly = True
        '
        'colRctNo
        '
        Me.colRctNo.HeaderText = "RctNo"
        Me.colRctNo.Name = "colRctNo"
        Me.colRctNo.ReadOnly = True
        Me.colRctNo.Visible = False
        '
        'colMachineID
        '
        Me.colMachineID.HeaderText = "MachineID"
        Me.colMachineID.Name = "colMachineID"
        Me.colMachineID.ReadOnly = True
        '
        'rbno
        '
        Me.rbno.AutoSize = True
        Me.rbno.BackColor = System.Drawing.Color.Transparent
        Me.rbno.Location = New System.Drawing.Point(81, 33)
        Me.rbno.Name = "rbno"
        Me.rbno.Size = New System.Drawing.Size(44, 21)
        Me.rbno.TabIndex = 0
        Me.rbno.TabStop = True
        Me.rbno.Text = "No"
        Me.rbno.UseVisualStyleBackColor = False
        '
        'rbyes
        '
        Me.rbyes.AutoSize = True
        Me.rbyes.BackColor = System.Drawing.Color.Transparent
        Me.rbyes.Location = New System.Drawing.Point(22, 33)
        Me.rbyes.Name = "rbyes"
        Me.rbyes.Size = New System.Drawing.Size(47, 21)
        Me.rbyes.TabIndex = 1
        Me.rbyes.TabStop = True
        Me.rbyes.Text = "Yes"
        Me.rbyes.UseVisualStyleBackColor = False
        '
        'dgviewspares
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Silver
        Me.dgviewspares.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgviewspares.BackgroundColor = System.Drawing.SystemColors.ControlDark
        Me.dgviewspares.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewspares.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bntremove, Me.colCategory, Me.colSubCategory, Me.colcode, Me.colSpare, Me.colqty, Me.colup, Me.coltax, Me.coltamt, Me.colBatchcode})
        Me.dgviewspares.GridColor = System.Drawing.SystemColors.Control
        Me.dgviewspares.Location = New System.Drawing.Point(2, 357)
        Me.dgviewspares.Name = "dgviewspares"
        Me.dgviewspares.ReadOnly = True
        Me.dgviewspares.RowHeadersVisible = False
        Me.dgviewspares.Size = New System.Drawing.Size(989, 169)
        Me.dgviewspares.TabIndex = 5
        '
        'bntremove
        '
        Me.bntremove.DataPropertyName = "bntremove"
        Me.bntremove.HeaderText = ""
        Me.bntremove.Name = "bntremove"
        Me.bntremove.ReadOnly = True
        Me.bntremove.Text = "Remove"
        Me.bntremove.UseColumnTextForButtonValue = True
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
        'colcode
        '
        Me.colcode.HeaderText = "ItemCode"
        Me.colcode.Name = "colcode"
        Me.colcode.ReadOnly = True
        Me.colcode.Width = 120
        '
        'colSpare
        '
        Me.colSpare.HeaderText = "Spare"
        Me.colSpare.Name = "colSpare"
        Me.colSpare.ReadOnly = True
        Me.colSpare.Width = 250
        '
        'colqty
        '
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.colqty.DefaultCellStyle = DataGridViewCellStyle10
        Me.colqty.HeaderText = "Quantity"
        Me.colqty.Name = "colqty"
        Me.colqty.ReadOnly = True
        Me.colqty.Width = 110
        '
        'colup
        '
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.colup.DefaultCellStyle = DataGridViewCellStyle11
        Me.colup.HeaderText = "Unit price"
        Me.colup.Name = "colup"
        Me.colup.ReadOnly = True
        Me.colup.Width = 200
        '
        'coltax
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.coltax.DefaultCellStyle = DataGridViewCellStyle2
        Me.coltax.HeaderText = "Tax amount"
        Me.coltax.Name = "coltax"
        Me.coltax.ReadOnly = True
        Me.coltax.Width = 200
        '
        'coltamt
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.coltamt.DefaultCellStyle = DataGridViewCellStyle3
        Me.coltamt.HeaderText = "Total Amount"
        Me.coltamt.Name = "coltamt"
        Me.coltamt.ReadOnly = True
        Me.coltamt.Width = 200
        '
        'colBatchcode
        '
        Me.colBatchcode.HeaderText = "Batchcode"
        Me.colBatchcode.Name = "colBatchcode"
        Me.colBatchcode.ReadOnly = True
        '
        'lblquantity
        '
        Me.lblquantity.AutoSize = True
        Me.lblquantity.BackColor = System.Drawing.Color.Transparent
        Me.lblquantity.Location = New System.Drawing.Point(796, 15)
        Me.lblquantity.Name = "lblquantity"
        Me.lblquantity.Size = New System.Drawing.Size(31, 17)
        Me.lblquantity.TabIndex = 3
        Me.lblquantity.Text = "Qty"
        '
        'txtquantity
        '
        Me.txtquantity.Location = New System.Drawing.Point(797, 33)
        Me.txtquantity.Name = "txtquantity"
        Me.txtquantity.Size = New System.Drawing.Size(75, 25)
        Me.txtquantity.TabIndex = 4
        '
        'txtservicecharge
        '
        Me.txtservicecharge.Location = New System.Drawing.Point(487, 553)
        Me.txtservicecharge.Name = "txtservicecharge"
        Me.txtservicecharge.Size = New System.Drawing.Size(103, 25)
        Me.txtservicecharge.TabIndex = 3
        '
        'txttotalamount
        '
        Me.txttotalamount.Location = New System.Drawing.Point(787, 553)
        Me.txttotalamount.Name = "txttotalamount"
        Me.txttotalamount.ReadOnly = True
        Me.txttotalamount.Size = New System.Drawing.Size(101, 25)
        Me.txttotalamount.TabIndex = 4
        '
        'lbltotamt
        '
        Me.lbltotamt.AutoSize = True
        Me.lbltotamt.BackColor = System.Drawing.Color.Transparent
        Me.lbltotamt.ForeColor = System.Drawing.Color.Red
        Me.lbltotamt.Location = New System.Drawing.Point(783, 529)
        Me.lbltotamt.Name = "lbltotamt"
        Me.lbltotamt.Size = New System.Drawing.Size(94, 17)
        Me.lbltotamt.TabIndex = 8
        Me.lbltotamt.Text = "Total amount "
        '
        'lblspare
        '
        Me.lblspare.AutoSize = True
        Me.lblspare.BackColor = System.Drawing.Color.Transparent
        Me.lblspare.Location = New System.Drawing.Point(495, 15)
        Me.lblspare.Name = "lblspare"
        Me.lblspare.Size = New System.Drawing.Size(43, 17)
        Me.lblspare.TabIndex = 10
        Me.lblspare.Text = "Spare"
        '
        'cmbspare
        '
        Me.cmbspare.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbspare.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbspare.FormattingEnabled = True
        Me.cmbspare.Location = New System.Drawing.Point(495, 33)
        Me.cmbspare.Name = "cmbspare"
        Me.cmbspare.Size = New System.Drawing.Size(175, 25)
        Me.cmbspare.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(19, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Spares Replaced"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(202, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Customer Name "
        '
        'txtcustname
        '
        Me.txtcustname.Location = New System.Drawing.Point(205, 35)
        Me.txtcustname.Name = "txtcustname"
        Me.txtcustname.ReadOnly = True
        Me.txtcustname.Size = New System.Drawing.Size(139, 25)
        Me.txtcustname.TabIndex = 13
        '
        'txtPlace
        '
        Me.txtPlace.Location = New System.Drawing.Point(504, 35)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(153, 25)
        Me.txtPlace.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(504, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Place "
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(660, 35)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(107, 25)
        Me.txtphone.TabIndex = 17
        '
        'lblphone
        '
        Me.lblphone.AutoSize = True
        Me.lblphone.BackColor = System.Drawing.Color.Transparent
        Me.lblphone.Location = New System.Drawing.Point(660, 15)
        Me.lblphone.Name = "lblphone"
        Me.lblphone.Size = New System.Drawing.Size(51, 17)
        Me.lblphone.TabIndex = 16
        Me.lblphone.Text = "Phone "
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.rb2)
        Me.GroupBox2.Controls.Add(Me.rb1)
        Me.GroupBox2.Location = New System.Drawing.Point(759, 374)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(165, 58)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Service Type"
        Me.GroupBox2.Visible = False
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(97, 23)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(72, 21)
        Me.rb2.TabIndex = 1
        Me.rb2.TabStop = True
        Me.rb2.Text = "Service"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Enabled = False
        Me.rb1.Location = New System.Drawing.Point(16, 23)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(84, 21)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Stamping"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(609, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(141, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Service Details"
        Me.Label13.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.rbno1)
        Me.GroupBox1.Controls.Add(Me.rbyes1)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 492)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(85, 99)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Stamping Details"
        Me.GroupBox1.Visible = False
        '
        'rbno1
        '
        Me.rbno1.AutoSize = True
        Me.rbno1.BackColor = System.Drawing.Color.Transparent
        Me.rbno1.Location = New System.Drawing.Point(16, 75)
        Me.rbno1.Name = "rbno1"
        Me.rbno1.Size = New System.Drawing.Size(44, 21)
        Me.rbno1.TabIndex = 81
        Me.rbno1.TabStop = True
        Me.rbno1.Text = "No"
        Me.rbno1.UseVisualStyleBackColor = False
        '
        'rbyes1
        '
        Me.rbyes1.AutoSize = True
        Me.rbyes1.BackColor = System.Drawing.Color.Transparent
        Me.rbyes1.Location = New System.Drawing.Point(15, 56)
        Me.rbyes1.Name = "rbyes1"
        Me.rbyes1.Size = New System.Drawing.Size(47, 21)
        Me.rbyes1.TabIndex = 82
        Me.rbyes1.TabStop = True
        Me.rbyes1.Text = "Yes"
        Me.rbyes1.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Service No"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 68
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle12.Format = "d"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn2.HeaderText = "Service date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 67
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Engineercode"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.ToolTipText = "Engineer Code"
        Me.DataGridViewTextBoxColumn3.Width = 68
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Engineer"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 68
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "EngPhone"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 68
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Customer"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 67
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Place"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 68
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 68
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 68
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 67
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Slno"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 68
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Complaint"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 68
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "ItemCode"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 126
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Spare"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 126
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn15.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 125
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn16.HeaderText = "Unit price"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 126
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn17.HeaderText = "Tax amount"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 126
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn18.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 126
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn19.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 200
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn20.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 200
        '
        'txtcomplaint
        '
        Me.txtcomplaint.Location = New System.Drawing.Point(241, 184)
        Me.txtcomplaint.Name = "txtcomplaint"
        Me.txtcomplaint.ReadOnly = True
        Me.txtcomplaint.Size = New System.Drawing.Size(211, 25)
        Me.txtcomplaint.TabIndex = 164
        Me.txtcomplaint.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(256, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 17)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Complaint :"
        Me.Label5.Visible = False
        '
        'lblscharge
        '
        Me.lblscharge.AutoSize = True
        Me.lblscharge.BackColor = System.Drawing.Color.Transparent
        Me.lblscharge.Location = New System.Drawing.Point(485, 529)
        Me.lblscharge.Name = "lblscharge"
        Me.lblscharge.Size = New System.Drawing.Size(99, 17)
        Me.lblscharge.TabIndex = 163
        Me.lblscharge.Text = "Service charge"
        '
        'lblcno
        '
        Me.lblcno.AutoSize = True
        Me.lblcno.BackColor = System.Drawing.Color.Transparent
        Me.lblcno.Location = New System.Drawing.Point(1177, 235)
        Me.lblcno.Name = "lblcno"
        Me.lblcno.Size = New System.Drawing.Size(0, 17)
        Me.lblcno.TabIndex = 166
        '
        'lblsno
        '
        Me.lblsno.AutoSize = True
        Me.lblsno.BackColor = System.Drawing.Color.Transparent
        Me.lblsno.Location = New System.Drawing.Point(997, 234)
        Me.lblsno.Name = "lblsno"
        Me.lblsno.Size = New System.Drawing.Size(16, 17)
        Me.lblsno.TabIndex = 167
        Me.lblsno.Text = "0"
        '
        'dtppDate
        '
        Me.dtppDate.Location = New System.Drawing.Point(4, 35)
        Me.dtppDate.Name = "dtppDate"
        Me.dtppDate.Size = New System.Drawing.Size(104, 25)
        Me.dtppDate.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(2, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 17)
        Me.Label6.TabIndex = 168
        Me.Label6.Text = "Entry Date "
        '
        'txtcustaddress
        '
        Me.txtcustaddress.Location = New System.Drawing.Point(347, 35)
        Me.txtcustaddress.Name = "txtcustaddress"
        Me.txtcustaddress.Size = New System.Drawing.Size(154, 25)
        Me.txtcustaddress.TabIndex = 170
        '
        'txtmeslno
        '
        Me.txtmeslno.Location = New System.Drawing.Point(852, 155)
        Me.txtmeslno.Name = "txtmeslno"
        Me.txtmeslno.ReadOnly = True
        Me.txtmeslno.Size = New System.Drawing.Size(125, 25)
        Me.txtmeslno.TabIndex = 172
        Me.txtmeslno.Visible = False
        '
        'txtcno
        '
        Me.txtcno.Location = New System.Drawing.Point(852, 184)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.ReadOnly = True
        Me.txtcno.Size = New System.Drawing.Size(125, 25)
        Me.txtcno.TabIndex = 173
        Me.txtcno.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(589, 529)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 17)
        Me.Label8.TabIndex = 175
        Me.Label8.Text = "Verification fee"
        '
        'txtverification
        '
        Me.txtverification.Location = New System.Drawing.Point(592, 553)
        Me.txtverification.Name = "txtverification"
        Me.txtverification.Size = New System.Drawing.Size(101, 25)
        Me.txtverification.TabIndex = 174
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(793, 123)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(197, 25)
        Me.txtfyear.TabIndex = 222
        Me.txtfyear.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(672, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 17)
        Me.Label28.TabIndex = 231
        Me.Label28.Text = "Batch Code"
        '
        'cbobcode
        '
        Me.cbobcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbobcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbobcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobcode.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobcode.FormattingEnabled = True
        Me.cbobcode.Location = New System.Drawing.Point(675, 35)
        Me.cbobcode.Name = "cbobcode"
        Me.cbobcode.Size = New System.Drawing.Size(119, 23)
        Me.cbobcode.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(698, 529)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 17)
        Me.Label9.TabIndex = 234
        Me.Label9.Text = "Spare Cost"
        '
        'txtsparecost
        '
        Me.txtsparecost.Location = New System.Drawing.Point(696, 553)
        Me.txtsparecost.Name = "txtsparecost"
        Me.txtsparecost.ReadOnly = True
        Me.txtsparecost.Size = New System.Drawing.Size(89, 25)
        Me.txtsparecost.TabIndex = 233
        '
        'btnprint
        '
        Me.btnprint.BackgroundImage = CType(resources.GetObject("btnprint.BackgroundImage"), System.Drawing.Image)
        Me.btnprint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnprint.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprint.Location = New System.Drawing.Point(667, 587)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(73, 25)
        Me.btnprint.TabIndex = 6
        Me.btnprint.Text = "&Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'btnrefresh
        '
        Me.btnrefresh.BackgroundImage = CType(resources.GetObject("btnrefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnrefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrefresh.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrefresh.Location = New System.Drawing.Point(740, 587)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(66, 25)
        Me.btnrefresh.TabIndex = 165
        Me.btnrefresh.Text = "Re&fresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Location = New System.Drawing.Point(837, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 25)
        Me.Button1.TabIndex = 81
        Me.Button1.Text = "Cancel Complaint"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'bntadd
        '
        Me.bntadd.BackgroundImage = CType(resources.GetObject("bntadd.BackgroundImage"), System.Drawing.Image)
        Me.bntadd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntadd.Enabled = False
        Me.bntadd.Location = New System.Drawing.Point(880, 33)
        Me.bntadd.Name = "bntadd"
        Me.bntadd.Size = New System.Drawing.Size(44, 25)
        Me.bntadd.TabIndex = 5
        Me.bntadd.Text = "Add"
        Me.bntadd.UseVisualStyleBackColor = True
        '
        'bntcompleted
        '
        Me.bntcompleted.BackgroundImage = CType(resources.GetObject("bntcompleted.BackgroundImage"), System.Drawing.Image)
        Me.bntcompleted.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntcompleted.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntcompleted.Location = New System.Drawing.Point(592, 587)
        Me.bntcompleted.Name = "bntcompleted"
        Me.bntcompleted.Size = New System.Drawing.Size(75, 25)
        Me.bntcompleted.TabIndex = 5
        Me.bntcompleted.Text = "&Completed"
        Me.bntcompleted.UseVisualStyleBackColor = True
        '
        'btnReprint
        '
        Me.btnReprint.BackgroundImage = CType(resources.GetObject("btnReprint.BackgroundImage"), System.Drawing.Image)
        Me.btnReprint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReprint.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReprint.Location = New System.Drawing.Point(149, 587)
        Me.btnReprint.Name = "btnReprint"
        Me.btnReprint.Size = New System.Drawing.Size(75, 25)
        Me.btnReprint.TabIndex = 235
        Me.btnReprint.Text = "RePrint"
        Me.btnReprint.UseVisualStyleBackColor = True
        Me.btnReprint.Visible = False
        '
        'btnModify
        '
        Me.btnModify.BackgroundImage = CType(resources.GetObject("btnModify.BackgroundImage"), System.Drawing.Image)
        Me.btnModify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModify.Enabled = False
        Me.btnModify.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModify.Location = New System.Drawing.Point(806, 587)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 25)
        Me.btnModify.TabIndex = 236
        Me.btnModify.Text = "&Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'txtmodTotal
        '
        Me.txtmodTotal.Location = New System.Drawing.Point(271, 586)
        Me.txtmodTotal.Name = "txtmodTotal"
        Me.txtmodTotal.ReadOnly = True
        Me.txtmodTotal.Size = New System.Drawing.Size(95, 25)
        Me.txtmodTotal.TabIndex = 237
        Me.txtmodTotal.Visible = False
        '
        'cmbSubcategory
        '
        Me.cmbSubcategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSubcategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSubcategory.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubcategory.FormattingEnabled = True
        Me.cmbSubcategory.Location = New System.Drawing.Point(330, 33)
        Me.cmbSubcategory.Name = "cmbSubcategory"
        Me.cmbSubcategory.Size = New System.Drawing.Size(161, 25)
        Me.cmbSubcategory.TabIndex = 1
        '
        'cmbCategory
        '
        Me.cmbCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategory.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(153, 33)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(172, 25)
        Me.cmbCategory.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(330, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 17)
        Me.Label24.TabIndex = 256
        Me.Label24.Text = "Sub Category"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(152, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 17)
        Me.Label21.TabIndex = 255
        Me.Label21.Text = "Category"
        '
        'lblEngg
        '
        Me.lblEngg.AutoSize = True
        Me.lblEngg.Location = New System.Drawing.Point(481, 248)
        Me.lblEngg.Name = "lblEngg"
        Me.lblEngg.Size = New System.Drawing.Size(0, 17)
        Me.lblEngg.TabIndex = 259
        Me.lblEngg.Visible = False
        '
        'lblIncentive
        '
        Me.lblIncentive.AutoSize = True
        Me.lblIncentive.BackColor = System.Drawing.Color.Transparent
        Me.lblIncentive.Location = New System.Drawing.Point(889, 528)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.Size = New System.Drawing.Size(67, 17)
        Me.lblIncentive.TabIndex = 261
        Me.lblIncentive.Text = "Incentive"
        Me.lblIncentive.Visible = False
        '
        'txtIncentive
        '
        Me.txtIncentive.Location = New System.Drawing.Point(890, 553)
        Me.txtIncentive.Name = "txtIncentive"
        Me.txtIncentive.Size = New System.Drawing.Size(76, 25)
        Me.txtIncentive.TabIndex = 260
        Me.txtIncentive.Visible = False
        '
        'cboModel
        '
        Me.cboModel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboModel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboModel.FormattingEnabled = True
        Me.cboModel.Location = New System.Drawing.Point(289, 71)
        Me.cboModel.Name = "cboModel"
        Me.cboModel.Size = New System.Drawing.Size(164, 25)
        Me.cboModel.TabIndex = 263
        '
        'cboCompany
        '
        Me.cboCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCompany.FormattingEnabled = True
        Me.cboCompany.Location = New System.Drawing.Point(57, 71)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(164, 25)
        Me.cboCompany.TabIndex = 262
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(471, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 17)
        Me.Label11.TabIndex = 266
        Me.Label11.Text = "Sl No :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(228, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 17)
        Me.Label12.TabIndex = 267
        Me.Label12.Text = "Model :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(8, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 17)
        Me.Label14.TabIndex = 265
        Me.Label14.Text = "Make:"
        '
        'btnAmcAdd
        '
        Me.btnAmcAdd.BackgroundImage = CType(resources.GetObject("btnAmcAdd.BackgroundImage"), System.Drawing.Image)
        Me.btnAmcAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAmcAdd.Location = New System.Drawing.Point(694, 71)
        Me.btnAmcAdd.Name = "btnAmcAdd"
        Me.btnAmcAdd.Size = New System.Drawing.Size(74, 25)
        Me.btnAmcAdd.TabIndex = 268
        Me.btnAmcAdd.Text = "Add"
        Me.btnAmcAdd.UseVisualStyleBackColor = True
        '
        'txtCmpNo
        '
        Me.txtCmpNo.Location = New System.Drawing.Point(112, 35)
        Me.txtCmpNo.Name = "txtCmpNo"
        Me.txtCmpNo.Size = New System.Drawing.Size(89, 25)
        Me.txtCmpNo.TabIndex = 269
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.txtStampingQuarter)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.txtcapacity)
        Me.GroupBox7.Controls.Add(Me.lblcap)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.txtlmoregion)
        Me.GroupBox7.Controls.Add(Me.txtpanchayath)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.txtlmo)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.dtpstamp)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Location = New System.Drawing.Point(89, 490)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(218, 96)
        Me.GroupBox7.TabIndex = 79
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Last Stamping Details"
        Me.GroupBox7.Visible = False
        '
        'txtStampingQuarter
        '
        Me.txtStampingQuarter.Location = New System.Drawing.Point(353, 21)
        Me.txtStampingQuarter.Name = "txtStampingQuarter"
        Me.txtStampingQuarter.ReadOnly = True
        Me.txtStampingQuarter.Size = New System.Drawing.Size(76, 25)
        Me.txtStampingQuarter.TabIndex = 173
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(225, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 17)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Stamping Quarter :"
        '
        'txtcapacity
        '
        Me.txtcapacity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcapacity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcapacity.Location = New System.Drawing.Point(499, 21)
        Me.txtcapacity.Name = "txtcapacity"
        Me.txtcapacity.Size = New System.Drawing.Size(74, 25)
        Me.txtcapacity.TabIndex = 170
        '
        'lblcap
        '
        Me.lblcap.AutoSize = True
        Me.lblcap.BackColor = System.Drawing.Color.Transparent
        Me.lblcap.Location = New System.Drawing.Point(430, 25)
        Me.lblcap.Name = "lblcap"
        Me.lblcap.Size = New System.Drawing.Size(69, 17)
        Me.lblcap.TabIndex = 171
        Me.lblcap.Text = "Capacity :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(402, 61)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 17)
        Me.Label26.TabIndex = 169
        Me.Label26.Text = "Lmo Circle :"
        '
        'txtlmoregion
        '
        Me.txtlmoregion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmoregion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmoregion.Location = New System.Drawing.Point(485, 59)
        Me.txtlmoregion.Name = "txtlmoregion"
        Me.txtlmoregion.Size = New System.Drawing.Size(89, 25)
        Me.txtlmoregion.TabIndex = 166
        '
        'txtpanchayath
        '
        Me.txtpanchayath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtpanchayath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtpanchayath.Location = New System.Drawing.Point(104, 56)
        Me.txtpanchayath.Name = "txtpanchayath"
        Me.txtpanchayath.Size = New System.Drawing.Size(120, 25)
        Me.txtpanchayath.TabIndex = 164
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(11, 59)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 17)
        Me.Label25.TabIndex = 167
        Me.Label25.Text = "Panchayath :"
        '
        'txtlmo
        '
        Me.txtlmo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmo.Location = New System.Drawing.Point(279, 56)
        Me.txtlmo.Name = "txtlmo"
        Me.txtlmo.Size = New System.Drawing.Size(109, 25)
        Me.txtlmo.TabIndex = 165
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(230, 59)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 17)
        Me.Label27.TabIndex = 168
        Me.Label27.Text = "Lmo :"
        '
        'dtpstamp
        '
        Me.dtpstamp.Location = New System.Drawing.Point(117, 21)
        Me.dtpstamp.Name = "dtpstamp"
        Me.dtpstamp.Size = New System.Drawing.Size(107, 25)
        Me.dtpstamp.TabIndex = 79
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 17)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Stamped Date :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtSlNo)
        Me.GroupBox3.Controls.Add(Me.cmbSearch)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.btnAmcAdd)
        Me.GroupBox3.Controls.Add(Me.cboCompany)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.cboModel)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.dtppDate)
        Me.GroupBox3.Controls.Add(Me.txtcustname)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtcustaddress)
        Me.GroupBox3.Controls.Add(Me.txtPlace)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtphone)
        Me.GroupBox3.Controls.Add(Me.lblphone)
        Me.GroupBox3.Controls.Add(Me.txtCmpNo)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(772, 102)
        Me.GroupBox3.TabIndex = 271
        Me.GroupBox3.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(347, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 17)
        Me.Label10.TabIndex = 275
        Me.Label10.Text = "Address"
        '
        'txtSlNo
        '
        Me.txtSlNo.DisplayMember = "Text"
        Me.txtSlNo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtSlNo.FormattingEnabled = True
        Me.txtSlNo.ItemHeight = 19
        Me.txtSlNo.Location = New System.Drawing.Point(523, 72)
        Me.txtSlNo.Name = "txtSlNo"
        Me.txtSlNo.Size = New System.Drawing.Size(164, 25)
        Me.txtSlNo.TabIndex = 275
        '
        'cmbSearch
        '
        Me.cmbSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSearch.FormattingEnabled = True
        Me.cmbSearch.Location = New System.Drawing.Point(112, 35)
        Me.cmbSearch.Name = "cmbSearch"
        Me.cmbSearch.Size = New System.Drawing.Size(89, 25)
        Me.cmbSearch.TabIndex = 274
        Me.cmbSearch.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.Green
        Me.Label15.Location = New System.Drawing.Point(109, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 17)
        Me.Label15.TabIndex = 273
        Me.Label15.Text = "Complaint No"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.lblquantity)
        Me.GroupBox4.Controls.Add(Me.txtquantity)
        Me.GroupBox4.Controls.Add(Me.lblspare)
        Me.GroupBox4.Controls.Add(Me.rbyes)
        Me.GroupBox4.Controls.Add(Me.cmbspare)
        Me.GroupBox4.Controls.Add(Me.cmbSubcategory)
        Me.GroupBox4.Controls.Add(Me.rbno)
        Me.GroupBox4.Controls.Add(Me.cmbCategory)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.cbobcode)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.bntadd)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 283)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(987, 65)
        Me.GroupBox4.TabIndex = 272
        Me.GroupBox4.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel1.Controls.Add(Me.ProgressBackgroundForOnline1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.lblMachineID)
        Me.Panel1.Controls.Add(Me.lblOldMachineId)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.ExpCtrl)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.lblRctNo)
        Me.Panel1.Controls.Add(Me.lblTYpe)
        Me.Panel1.Controls.Add(Me.DtCmpDate)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.lblIncentive)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.txtIncentive)
        Me.Panel1.Controls.Add(Me.dgviewspare)
        Me.Panel1.Controls.Add(Me.lblEngg)
        Me.Panel1.Controls.Add(Me.dgviewspares)
        Me.Panel1.Controls.Add(Me.txtmodTotal)
        Me.Panel1.Controls.Add(Me.txtservicecharge)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.btnModify)
        Me.Panel1.Controls.Add(Me.bntcompleted)
        Me.Panel1.Controls.Add(Me.btnReprint)
        Me.Panel1.Controls.Add(Me.lbltotamt)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txttotalamount)
        Me.Panel1.Controls.Add(Me.txtsparecost)
        Me.Panel1.Controls.Add(Me.txtfyear)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtverification)
        Me.Panel1.Controls.Add(Me.txtcno)
        Me.Panel1.Controls.Add(Me.txtmeslno)
        Me.Panel1.Controls.Add(Me.btnprint)
        Me.Panel1.Controls.Add(Me.lblscharge)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.lblsno)
        Me.Panel1.Controls.Add(Me.lblcno)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.btnrefresh)
        Me.Panel1.Controls.Add(Me.txtcomplaint)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(999, 648)
        Me.Panel1.TabIndex = 276
        '
        'Button2
        '
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(891, 587)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 25)
        Me.Button2.TabIndex = 281
        Me.Button2.Text = "Service tax"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lblMachineID
        '
        Me.lblMachineID.AutoSize = True
        Me.lblMachineID.BackColor = System.Drawing.Color.Transparent
        Me.lblMachineID.Location = New System.Drawing.Point(825, -2)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(51, 17)
        Me.lblMachineID.TabIndex = 280
        Me.lblMachineID.Text = "Phone "
        '
        'lblOldMachineId
        '
        Me.lblOldMachineId.AutoSize = True
        Me.lblOldMachineId.BackColor = System.Drawing.Color.Transparent
        Me.lblOldMachineId.Location = New System.Drawing.Point(755, -2)
        Me.lblOldMachineId.Name = "lblOldMachineId"
        Me.lblOldMachineId.Size = New System.Drawing.Size(51, 17)
        Me.lblOldMachineId.TabIndex = 277
        Me.lblOldMachineId.Text = "Phone "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(777, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(221, 17)
        Me.Label17.TabIndex = 277
        Me.Label17.Text = "Select Complaint From this List"
        '
        'ExpCtrl
        '
        Me.ExpCtrl.CanvasColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ExpCtrl.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ExpCtrl.Controls.Add(Me.txtSearch)
        Me.ExpCtrl.Controls.Add(Me.dgvcmp)
        Me.ExpCtrl.Expanded = False
        Me.ExpCtrl.ExpandedBounds = New System.Drawing.Rectangle(778, 37, 220, 219)
        Me.ExpCtrl.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpCtrl.Location = New System.Drawing.Point(778, 37)
        Me.ExpCtrl.Name = "ExpCtrl"
        Me.ExpCtrl.Size = New System.Drawing.Size(220, 26)
        Me.ExpCtrl.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpCtrl.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpCtrl.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpCtrl.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpCtrl.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpCtrl.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpCtrl.Style.GradientAngle = 90
        Me.ExpCtrl.TabIndex = 257
        Me.ExpCtrl.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpCtrl.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpCtrl.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpCtrl.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpCtrl.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpCtrl.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpCtrl.TitleStyle.GradientAngle = 90
        Me.ExpCtrl.TitleText = "Complaint List"
        '
        'txtSearch
        '
        Me.txtSearch.Border.Class = "TextBoxBorder"
        Me.txtSearch.Location = New System.Drawing.Point(8, 185)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(209, 23)
        Me.txtSearch.TabIndex = 2
        Me.txtSearch.WatermarkText = "Search By Name"
        '
        'dgvcmp
        '
        Me.dgvcmp.AllowUserToAddRows = False
        Me.dgvcmp.AllowUserToDeleteRows = False
        Me.dgvcmp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvcmp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvcmp.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgvcmp.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvcmp.Location = New System.Drawing.Point(10, 30)
        Me.dgvcmp.Name = "dgvcmp"
        Me.dgvcmp.RowHeadersVisible = False
        Me.dgvcmp.Size = New System.Drawing.Size(205, 149)
        Me.dgvcmp.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "CmpNo."
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 60
        '
        'Column3
        '
        Me.Column3.HeaderText = "Name"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(3, 594)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(263, 17)
        Me.Label16.TabIndex = 277
        Me.Label16.Text = "Tips: Ctrl+F -For Find Prv.Service Entries"
        '
        'lblRctNo
        '
        Me.lblRctNo.AutoSize = True
        Me.lblRctNo.BackColor = System.Drawing.Color.Transparent
        Me.lblRctNo.Location = New System.Drawing.Point(801, 89)
        Me.lblRctNo.Name = "lblRctNo"
        Me.lblRctNo.Size = New System.Drawing.Size(45, 17)
        Me.lblRctNo.TabIndex = 279
        Me.lblRctNo.Text = "Place "
        Me.lblRctNo.Visible = False
        '
        'lblTYpe
        '
        Me.lblTYpe.AutoSize = True
        Me.lblTYpe.BackColor = System.Drawing.Color.Transparent
        Me.lblTYpe.Location = New System.Drawing.Point(793, 67)
        Me.lblTYpe.Name = "lblTYpe"
        Me.lblTYpe.Size = New System.Drawing.Size(45, 17)
        Me.lblTYpe.TabIndex = 278
        Me.lblTYpe.Text = "Place "
        Me.lblTYpe.Visible = False
        '
        'DtCmpDate
        '
        Me.DtCmpDate.Location = New System.Drawing.Point(841, 60)
        Me.DtCmpDate.Name = "DtCmpDate"
        Me.DtCmpDate.Size = New System.Drawing.Size(104, 25)
        Me.DtCmpDate.TabIndex = 277
        Me.DtCmpDate.Visible = False
        '
        'ProgressBackgroundForOnline1
        '
        Me.ProgressBackgroundForOnline1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBackgroundForOnline1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBackgroundForOnline1.ComplaintRecords = False
        Me.ProgressBackgroundForOnline1.customerrecords = False
        Me.ProgressBackgroundForOnline1.EnggStock = True
        Me.ProgressBackgroundForOnline1.Font = New System.Drawing.Font("Californian FB", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBackgroundForOnline1.Location = New System.Drawing.Point(9, 615)
        Me.ProgressBackgroundForOnline1.MachineHistory = False
        Me.ProgressBackgroundForOnline1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ProgressBackgroundForOnline1.Name = "ProgressBackgroundForOnline1"
        Me.ProgressBackgroundForOnline1.ServiceDetails = True
        Me.ProgressBackgroundForOnline1.ServiceEngineer = True
        Me.ProgressBackgroundForOnline1.ServiceMaster = True
        Me.ProgressBackgroundForOnline1.ServiceSpares = True
        Me.ProgressBackgroundForOnline1.Size = New System.Drawing.Size(981, 21)
        Me.ProgressBackgroundForOnline1.StampingDetails = False
        Me.ProgressBackgroundForOnline1.TabIndex = 282
        '
        'servicedetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(999, 648)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "servicedetails"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "::: ::: ::: SERVICE ENTRY ::: ::: :::"
        CType(Me.dgviewspare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgviewspares, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ExpCtrl, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.dgvcmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
