Partial Class servicedetailsOld
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle15 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle16 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle17 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle18 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle19 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle20 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(servicedetailsOld))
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtComplaintRegno = New System.Windows.Forms.TextBox()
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
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblMachineID = New System.Windows.Forms.Label()
        Me.lblOldMachineId = New System.Windows.Forms.Label()
        Me.ProgressBackgroundForOnline1 = New evleto.ProgressBackgroundForOnline()
        CType(Me.dgviewspare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgviewspares, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgviewspare
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Silver
        Me.dgviewspare.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgviewspare.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgviewspare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewspare.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.colserviceno, Me.colsname, Me.colCust, Me.coladdress, Me.colplace, Me.colphone, Me.cxolComapny, Me.colModel, Me.colslno, Me.colComplaint, Me.colcno, Me.colamc, Me.colwithspare, Me.colwarantystatus, Me.colcomplaintdate, Me.type, Me.colRctNo, Me.colMachineID})
        Me.dgviewspare.Location = New System.Drawing.Point(1, 44)
        Me.dgviewspare.Name = "dgviewspare"
        Me.dgviewspare.ReadOnly = True
        Me.dgviewspare.RowHeadersVisible = False
        Me.dgviewspare.Size = New System.Drawing.Size(988, 167)
        Me.dgviewspare.TabIndex = 0
        '
        'btnselect
        '
        Me.btnselect.DataPropertyName = "btnselect"
        Me.btnselect.HeaderText = ""
        Me.btnselect.Name = "btnselect"
        Me.btnselect.ReadOnly = True
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        Me.btnselect.Width = 60
        '
        'colserviceno
        '
        Me.colserviceno.HeaderText = "Service No"
        Me.colserviceno.Name = "colserviceno"
        Me.colserviceno.ReadOnly = True
        Me.colserviceno.Width = 50
        '
        'colsname
        '
        Me.colsname.HeaderText = "Engineer"
        Me.colsname.Name = "colsname"
        Me.colsname.ReadOnly = True
        '
        'colCust
        '
        Me.colCust.HeaderText = "Customer"
        Me.colCust.Name = "colCust"
        Me.colCust.ReadOnly = True
        Me.colCust.Width = 125
        '
        'coladdress
        '
        Me.coladdress.HeaderText = "Address"
        Me.coladdress.Name = "coladdress"
        Me.coladdress.ReadOnly = True
        '
        'colplace
        '
        Me.colplace.HeaderText = "Place"
        Me.colplace.Name = "colplace"
        Me.colplace.ReadOnly = True
        '
        'colphone
        '
        Me.colphone.HeaderText = "Phone"
        Me.colphone.Name = "colphone"
        Me.colphone.ReadOnly = True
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
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colamc.DefaultCellStyle = DataGridViewCellStyle3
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
        '
        'colcomplaintdate
        '
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colcomplaintdate.DefaultCellStyle = DataGridViewCellStyle4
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
        Me.rbno.Location = New System.Drawing.Point(54, 286)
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
        Me.rbyes.Location = New System.Drawing.Point(9, 286)
        Me.rbyes.Name = "rbyes"
        Me.rbyes.Size = New System.Drawing.Size(47, 21)
        Me.rbyes.TabIndex = 1
        Me.rbyes.TabStop = True
        Me.rbyes.Text = "Yes"
        Me.rbyes.UseVisualStyleBackColor = False
        '
        'dgviewspares
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        Me.dgviewspares.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgviewspares.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgviewspares.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewspares.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bntremove, Me.colCategory, Me.colSubCategory, Me.colcode, Me.colSpare, Me.colqty, Me.colup, Me.coltax, Me.coltamt, Me.colBatchcode})
        Me.dgviewspares.Location = New System.Drawing.Point(1, 317)
        Me.dgviewspares.Name = "dgviewspares"
        Me.dgviewspares.ReadOnly = True
        Me.dgviewspares.RowHeadersVisible = False
        Me.dgviewspares.Size = New System.Drawing.Size(989, 160)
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
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colqty.DefaultCellStyle = DataGridViewCellStyle6
        Me.colqty.HeaderText = "Quantity"
        Me.colqty.Name = "colqty"
        Me.colqty.ReadOnly = True
        Me.colqty.Width = 110
        '
        'colup
        '
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colup.DefaultCellStyle = DataGridViewCellStyle7
        Me.colup.HeaderText = "Unit price"
        Me.colup.Name = "colup"
        Me.colup.ReadOnly = True
        Me.colup.Width = 200
        '
        'coltax
        '
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.coltax.DefaultCellStyle = DataGridViewCellStyle8
        Me.coltax.HeaderText = "Tax amount"
        Me.coltax.Name = "coltax"
        Me.coltax.ReadOnly = True
        Me.coltax.Width = 200
        '
        'coltamt
        '
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.coltamt.DefaultCellStyle = DataGridViewCellStyle9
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
        Me.lblquantity.Location = New System.Drawing.Point(668, 268)
        Me.lblquantity.Name = "lblquantity"
        Me.lblquantity.Size = New System.Drawing.Size(66, 17)
        Me.lblquantity.TabIndex = 3
        Me.lblquantity.Text = "Quantity "
        '
        'txtquantity
        '
        Me.txtquantity.Location = New System.Drawing.Point(673, 289)
        Me.txtquantity.Name = "txtquantity"
        Me.txtquantity.Size = New System.Drawing.Size(60, 25)
        Me.txtquantity.TabIndex = 4
        '
        'txtservicecharge
        '
        Me.txtservicecharge.Location = New System.Drawing.Point(680, 503)
        Me.txtservicecharge.Name = "txtservicecharge"
        Me.txtservicecharge.Size = New System.Drawing.Size(95, 25)
        Me.txtservicecharge.TabIndex = 3
        '
        'txttotalamount
        '
        Me.txttotalamount.Location = New System.Drawing.Point(792, 553)
        Me.txttotalamount.Name = "txttotalamount"
        Me.txttotalamount.ReadOnly = True
        Me.txttotalamount.Size = New System.Drawing.Size(101, 25)
        Me.txttotalamount.TabIndex = 4
        '
        'lbltotamt
        '
        Me.lbltotamt.AutoSize = True
        Me.lbltotamt.BackColor = System.Drawing.Color.Transparent
        Me.lbltotamt.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotamt.ForeColor = System.Drawing.Color.Red
        Me.lbltotamt.Location = New System.Drawing.Point(787, 533)
        Me.lbltotamt.Name = "lbltotamt"
        Me.lbltotamt.Size = New System.Drawing.Size(100, 17)
        Me.lbltotamt.TabIndex = 8
        Me.lbltotamt.Text = "Total amount"
        '
        'lblspare
        '
        Me.lblspare.AutoSize = True
        Me.lblspare.BackColor = System.Drawing.Color.Transparent
        Me.lblspare.Location = New System.Drawing.Point(426, 268)
        Me.lblspare.Name = "lblspare"
        Me.lblspare.Size = New System.Drawing.Size(40, 17)
        Me.lblspare.TabIndex = 10
        Me.lblspare.Text = "Item "
        '
        'cmbspare
        '
        Me.cmbspare.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbspare.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbspare.FormattingEnabled = True
        Me.cmbspare.Location = New System.Drawing.Point(427, 289)
        Me.cmbspare.Name = "cmbspare"
        Me.cmbspare.Size = New System.Drawing.Size(159, 25)
        Me.cmbspare.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(2, 264)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Spares Replaced "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(9, 215)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Customer Name "
        '
        'txtcustname
        '
        Me.txtcustname.Location = New System.Drawing.Point(12, 236)
        Me.txtcustname.Name = "txtcustname"
        Me.txtcustname.ReadOnly = True
        Me.txtcustname.Size = New System.Drawing.Size(139, 25)
        Me.txtcustname.TabIndex = 13
        '
        'txtPlace
        '
        Me.txtPlace.Location = New System.Drawing.Point(157, 236)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.ReadOnly = True
        Me.txtPlace.Size = New System.Drawing.Size(153, 25)
        Me.txtPlace.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(163, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Place"
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(316, 236)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.ReadOnly = True
        Me.txtphone.Size = New System.Drawing.Size(107, 25)
        Me.txtphone.TabIndex = 17
        '
        'lblphone
        '
        Me.lblphone.AutoSize = True
        Me.lblphone.BackColor = System.Drawing.Color.Transparent
        Me.lblphone.Location = New System.Drawing.Point(320, 215)
        Me.lblphone.Name = "lblphone"
        Me.lblphone.Size = New System.Drawing.Size(48, 17)
        Me.lblphone.TabIndex = 16
        Me.lblphone.Text = "Phone"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.rb2)
        Me.GroupBox2.Controls.Add(Me.rb1)
        Me.GroupBox2.Location = New System.Drawing.Point(739, 257)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(165, 59)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Service Type"
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(87, 25)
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
        Me.rb1.Location = New System.Drawing.Point(6, 24)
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
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(3, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(141, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Service Details"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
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
        Me.GroupBox7.Location = New System.Drawing.Point(88, 490)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(572, 96)
        Me.GroupBox7.TabIndex = 79
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Last Stamping Details"
        '
        'txtStampingQuarter
        '
        Me.txtStampingQuarter.Location = New System.Drawing.Point(343, 17)
        Me.txtStampingQuarter.Name = "txtStampingQuarter"
        Me.txtStampingQuarter.ReadOnly = True
        Me.txtStampingQuarter.Size = New System.Drawing.Size(76, 25)
        Me.txtStampingQuarter.TabIndex = 173
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(215, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 17)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Stamping Quarter :"
        '
        'txtcapacity
        '
        Me.txtcapacity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcapacity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcapacity.Location = New System.Drawing.Point(489, 17)
        Me.txtcapacity.Name = "txtcapacity"
        Me.txtcapacity.Size = New System.Drawing.Size(74, 25)
        Me.txtcapacity.TabIndex = 170
        '
        'lblcap
        '
        Me.lblcap.AutoSize = True
        Me.lblcap.BackColor = System.Drawing.Color.Transparent
        Me.lblcap.Location = New System.Drawing.Point(420, 21)
        Me.lblcap.Name = "lblcap"
        Me.lblcap.Size = New System.Drawing.Size(69, 17)
        Me.lblcap.TabIndex = 171
        Me.lblcap.Text = "Capacity :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(392, 57)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 17)
        Me.Label26.TabIndex = 169
        Me.Label26.Text = "Lmo Circle :"
        '
        'txtlmoregion
        '
        Me.txtlmoregion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmoregion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmoregion.Location = New System.Drawing.Point(475, 55)
        Me.txtlmoregion.Name = "txtlmoregion"
        Me.txtlmoregion.Size = New System.Drawing.Size(89, 25)
        Me.txtlmoregion.TabIndex = 166
        '
        'txtpanchayath
        '
        Me.txtpanchayath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtpanchayath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtpanchayath.Location = New System.Drawing.Point(94, 52)
        Me.txtpanchayath.Name = "txtpanchayath"
        Me.txtpanchayath.Size = New System.Drawing.Size(120, 25)
        Me.txtpanchayath.TabIndex = 164
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(1, 55)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 17)
        Me.Label25.TabIndex = 167
        Me.Label25.Text = "Panchayath :"
        '
        'txtlmo
        '
        Me.txtlmo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmo.Location = New System.Drawing.Point(269, 52)
        Me.txtlmo.Name = "txtlmo"
        Me.txtlmo.Size = New System.Drawing.Size(109, 25)
        Me.txtlmo.TabIndex = 165
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(220, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 17)
        Me.Label27.TabIndex = 168
        Me.Label27.Text = "Lmo :"
        '
        'dtpstamp
        '
        Me.dtpstamp.Location = New System.Drawing.Point(107, 17)
        Me.dtpstamp.Name = "dtpstamp"
        Me.dtpstamp.Size = New System.Drawing.Size(107, 25)
        Me.dtpstamp.TabIndex = 79
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 16)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Stamped Date :"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.rbno1)
        Me.GroupBox1.Controls.Add(Me.rbyes1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 487)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(85, 99)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Stamping Details"
        '
        'rbno1
        '
        Me.rbno1.AutoSize = True
        Me.rbno1.BackColor = System.Drawing.Color.Transparent
        Me.rbno1.Location = New System.Drawing.Point(6, 71)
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
        Me.rbyes1.Location = New System.Drawing.Point(6, 52)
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
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle10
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
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn15.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 125
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn16.HeaderText = "Unit price"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 126
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn17.HeaderText = "Tax amount"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 126
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn18.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 126
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn19.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 200
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn20.HeaderText = "Total Amount"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 200
        '
        'txtcomplaint
        '
        Me.txtcomplaint.Location = New System.Drawing.Point(429, 236)
        Me.txtcomplaint.Name = "txtcomplaint"
        Me.txtcomplaint.ReadOnly = True
        Me.txtcomplaint.Size = New System.Drawing.Size(211, 25)
        Me.txtcomplaint.TabIndex = 164
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(429, 215)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 17)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Complaint"
        '
        'lblscharge
        '
        Me.lblscharge.AutoSize = True
        Me.lblscharge.BackColor = System.Drawing.Color.Transparent
        Me.lblscharge.Location = New System.Drawing.Point(677, 485)
        Me.lblscharge.Name = "lblscharge"
        Me.lblscharge.Size = New System.Drawing.Size(102, 17)
        Me.lblscharge.TabIndex = 163
        Me.lblscharge.Text = "Service charge "
        '
        'lblcno
        '
        Me.lblcno.AutoSize = True
        Me.lblcno.BackColor = System.Drawing.Color.Transparent
        Me.lblcno.Location = New System.Drawing.Point(1176, 235)
        Me.lblcno.Name = "lblcno"
        Me.lblcno.Size = New System.Drawing.Size(0, 17)
        Me.lblcno.TabIndex = 166
        '
        'lblsno
        '
        Me.lblsno.AutoSize = True
        Me.lblsno.BackColor = System.Drawing.Color.Transparent
        Me.lblsno.Location = New System.Drawing.Point(956, 253)
        Me.lblsno.Name = "lblsno"
        Me.lblsno.Size = New System.Drawing.Size(16, 17)
        Me.lblsno.TabIndex = 167
        Me.lblsno.Text = "0"
        '
        'dtppDate
        '
        Me.dtppDate.Location = New System.Drawing.Point(857, 16)
        Me.dtppDate.Name = "dtppDate"
        Me.dtppDate.Size = New System.Drawing.Size(134, 25)
        Me.dtppDate.TabIndex = 169
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(772, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 17)
        Me.Label6.TabIndex = 168
        Me.Label6.Text = "Entry Date :"
        '
        'txtcustaddress
        '
        Me.txtcustaddress.Location = New System.Drawing.Point(812, 201)
        Me.txtcustaddress.Name = "txtcustaddress"
        Me.txtcustaddress.Size = New System.Drawing.Size(49, 25)
        Me.txtcustaddress.TabIndex = 170
        Me.txtcustaddress.Visible = False
        '
        'txtmeslno
        '
        Me.txtmeslno.Location = New System.Drawing.Point(867, 197)
        Me.txtmeslno.Name = "txtmeslno"
        Me.txtmeslno.ReadOnly = True
        Me.txtmeslno.Size = New System.Drawing.Size(125, 25)
        Me.txtmeslno.TabIndex = 172
        '
        'txtcno
        '
        Me.txtcno.Location = New System.Drawing.Point(867, 226)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.ReadOnly = True
        Me.txtcno.Size = New System.Drawing.Size(125, 25)
        Me.txtcno.TabIndex = 173
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(791, 486)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 17)
        Me.Label8.TabIndex = 175
        Me.Label8.Text = "Verification fee"
        '
        'txtverification
        '
        Me.txtverification.Location = New System.Drawing.Point(791, 504)
        Me.txtverification.Name = "txtverification"
        Me.txtverification.Size = New System.Drawing.Size(101, 25)
        Me.txtverification.TabIndex = 174
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(332, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 17)
        Me.Label10.TabIndex = 177
        Me.Label10.Text = "Cmp No :"
        '
        'txtComplaintRegno
        '
        Me.txtComplaintRegno.Location = New System.Drawing.Point(405, 18)
        Me.txtComplaintRegno.Name = "txtComplaintRegno"
        Me.txtComplaintRegno.ReadOnly = True
        Me.txtComplaintRegno.Size = New System.Drawing.Size(117, 25)
        Me.txtComplaintRegno.TabIndex = 176
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(555, 17)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(197, 25)
        Me.txtfyear.TabIndex = 222
        Me.txtfyear.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(588, 268)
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
        Me.cbobcode.FormattingEnabled = True
        Me.cbobcode.Location = New System.Drawing.Point(591, 289)
        Me.cbobcode.Name = "cbobcode"
        Me.cbobcode.Size = New System.Drawing.Size(75, 25)
        Me.cbobcode.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(912, 486)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 17)
        Me.Label9.TabIndex = 234
        Me.Label9.Text = "Spare Cost"
        '
        'txtsparecost
        '
        Me.txtsparecost.Location = New System.Drawing.Point(908, 505)
        Me.txtsparecost.Name = "txtsparecost"
        Me.txtsparecost.ReadOnly = True
        Me.txtsparecost.Size = New System.Drawing.Size(89, 25)
        Me.txtsparecost.TabIndex = 233
        '
        'btnprint
        '
        Me.btnprint.BackgroundImage = CType(resources.GetObject("btnprint.BackgroundImage"), System.Drawing.Image)
        Me.btnprint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnprint.Location = New System.Drawing.Point(783, 584)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(73, 25)
        Me.btnprint.TabIndex = 6
        Me.btnprint.Text = "Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'btnrefresh
        '
        Me.btnrefresh.BackgroundImage = CType(resources.GetObject("btnrefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnrefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrefresh.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrefresh.Location = New System.Drawing.Point(856, 584)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(66, 25)
        Me.btnrefresh.TabIndex = 165
        Me.btnrefresh.Text = "Refresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Location = New System.Drawing.Point(661, 232)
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
        Me.bntadd.Location = New System.Drawing.Point(912, 281)
        Me.bntadd.Name = "bntadd"
        Me.bntadd.Size = New System.Drawing.Size(73, 25)
        Me.bntadd.TabIndex = 5
        Me.bntadd.Text = "Add"
        Me.bntadd.UseVisualStyleBackColor = True
        '
        'bntcompleted
        '
        Me.bntcompleted.BackgroundImage = CType(resources.GetObject("bntcompleted.BackgroundImage"), System.Drawing.Image)
        Me.bntcompleted.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntcompleted.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntcompleted.Location = New System.Drawing.Point(708, 584)
        Me.bntcompleted.Name = "bntcompleted"
        Me.bntcompleted.Size = New System.Drawing.Size(75, 25)
        Me.bntcompleted.TabIndex = 5
        Me.bntcompleted.Text = "Completed"
        Me.bntcompleted.UseVisualStyleBackColor = True
        '
        'btnReprint
        '
        Me.btnReprint.BackgroundImage = CType(resources.GetObject("btnReprint.BackgroundImage"), System.Drawing.Image)
        Me.btnReprint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReprint.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReprint.Location = New System.Drawing.Point(633, 584)
        Me.btnReprint.Name = "btnReprint"
        Me.btnReprint.Size = New System.Drawing.Size(75, 25)
        Me.btnReprint.TabIndex = 235
        Me.btnReprint.Text = "RePrint"
        Me.btnReprint.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.BackgroundImage = CType(resources.GetObject("btnModify.BackgroundImage"), System.Drawing.Image)
        Me.btnModify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModify.Enabled = False
        Me.btnModify.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModify.Location = New System.Drawing.Point(922, 584)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 25)
        Me.btnModify.TabIndex = 236
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'txtmodTotal
        '
        Me.txtmodTotal.Location = New System.Drawing.Point(501, 586)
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
        Me.cmbSubcategory.Location = New System.Drawing.Point(278, 289)
        Me.cmbSubcategory.Name = "cmbSubcategory"
        Me.cmbSubcategory.Size = New System.Drawing.Size(140, 25)
        Me.cmbSubcategory.TabIndex = 1
        '
        'cmbCategory
        '
        Me.cmbCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCategory.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(118, 289)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(155, 25)
        Me.cmbCategory.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(278, 268)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 17)
        Me.Label24.TabIndex = 256
        Me.Label24.Text = "Sub Category "
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(117, 268)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(67, 17)
        Me.Label21.TabIndex = 255
        Me.Label21.Text = "Category "
        '
        'lblEngg
        '
        Me.lblEngg.AutoSize = True
        Me.lblEngg.Location = New System.Drawing.Point(480, 248)
        Me.lblEngg.Name = "lblEngg"
        Me.lblEngg.Size = New System.Drawing.Size(0, 17)
        Me.lblEngg.TabIndex = 259
        Me.lblEngg.Visible = False
        '
        'lblIncentive
        '
        Me.lblIncentive.AutoSize = True
        Me.lblIncentive.BackColor = System.Drawing.Color.Transparent
        Me.lblIncentive.Location = New System.Drawing.Point(684, 531)
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.Size = New System.Drawing.Size(67, 17)
        Me.lblIncentive.TabIndex = 261
        Me.lblIncentive.Text = "Incentive"
        Me.lblIncentive.Visible = False
        '
        'txtIncentive
        '
        Me.txtIncentive.Location = New System.Drawing.Point(683, 550)
        Me.txtIncentive.Name = "txtIncentive"
        Me.txtIncentive.Size = New System.Drawing.Size(95, 25)
        Me.txtIncentive.TabIndex = 260
        Me.txtIncentive.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(330, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(380, 14)
        Me.Label11.TabIndex = 262
        Me.Label11.Text = "Click Reprint and enter  Cmp No and Press Enter Key to Modify/Reprint"
        '
        'lblMachineID
        '
        Me.lblMachineID.AutoSize = True
        Me.lblMachineID.BackColor = System.Drawing.Color.Transparent
        Me.lblMachineID.Location = New System.Drawing.Point(289, 587)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(82, 17)
        Me.lblMachineID.TabIndex = 174
        Me.lblMachineID.Text = "Lmo Circle :"
        '
        'lblOldMachineId
        '
        Me.lblOldMachineId.AutoSize = True
        Me.lblOldMachineId.BackColor = System.Drawing.Color.Transparent
        Me.lblOldMachineId.Location = New System.Drawing.Point(384, 586)
        Me.lblOldMachineId.Name = "lblOldMachineId"
        Me.lblOldMachineId.Size = New System.Drawing.Size(82, 17)
        Me.lblOldMachineId.TabIndex = 263
        Me.lblOldMachineId.Text = "Lmo Circle :"
        '
        'ProgressBackgroundForOnline1
        '
        Me.ProgressBackgroundForOnline1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBackgroundForOnline1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBackgroundForOnline1.ComplaintRecords = True
        Me.ProgressBackgroundForOnline1.customerrecords = True
        Me.ProgressBackgroundForOnline1.EnggStock = True
        Me.ProgressBackgroundForOnline1.Font = New System.Drawing.Font("Californian FB", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBackgroundForOnline1.Location = New System.Drawing.Point(5, 614)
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
        Me.ProgressBackgroundForOnline1.ServiceDetails = True
        Me.ProgressBackgroundForOnline1.ServiceEngineer = True
        Me.ProgressBackgroundForOnline1.ServiceMaster = True
        Me.ProgressBackgroundForOnline1.ServiceSpares = True
        Me.ProgressBackgroundForOnline1.Size = New System.Drawing.Size(992, 21)
        Me.ProgressBackgroundForOnline1.StampingDetails = False
        Me.ProgressBackgroundForOnline1.TabIndex = 264
        '
        'servicedetailsOld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1003, 640)
        Me.Controls.Add(Me.ProgressBackgroundForOnline1)
        Me.Controls.Add(Me.lblOldMachineId)
        Me.Controls.Add(Me.lblMachineID)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblIncentive)
        Me.Controls.Add(Me.txtIncentive)
        Me.Controls.Add(Me.lblEngg)
        Me.Controls.Add(Me.cmbSubcategory)
        Me.Controls.Add(Me.cmbCategory)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtmodTotal)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnReprint)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtsparecost)
        Me.Controls.Add(Me.cbobcode)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtComplaintRegno)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtverification)
        Me.Controls.Add(Me.txtcno)
        Me.Controls.Add(Me.txtmeslno)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.txtcustaddress)
        Me.Controls.Add(Me.dtppDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblsno)
        Me.Controls.Add(Me.lblcno)
        Me.Controls.Add(Me.btnrefresh)
        Me.Controls.Add(Me.txtcomplaint)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.lblscharge)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.bntadd)
        Me.Controls.Add(Me.txtphone)
        Me.Controls.Add(Me.lblphone)
        Me.Controls.Add(Me.txtPlace)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtcustname)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbno)
        Me.Controls.Add(Me.cmbspare)
        Me.Controls.Add(Me.rbyes)
        Me.Controls.Add(Me.lblspare)
        Me.Controls.Add(Me.txttotalamount)
        Me.Controls.Add(Me.lbltotamt)
        Me.Controls.Add(Me.bntcompleted)
        Me.Controls.Add(Me.txtservicecharge)
        Me.Controls.Add(Me.txtquantity)
        Me.Controls.Add(Me.lblquantity)
        Me.Controls.Add(Me.dgviewspares)
        Me.Controls.Add(Me.dgviewspare)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "servicedetailsOld"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "::: ::: ::: ::: ::: :::"
        CType(Me.dgviewspare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgviewspares, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
