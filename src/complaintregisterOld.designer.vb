Partial Class complaintregisterOld
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(complaintregisterOld))
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.bntselect1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colcustc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colph = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colduedate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwithspare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colservicestatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coladdress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCustID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmanchineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtmodelm = New System.Windows.Forms.TextBox()
        Me.txtslnom = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblcomplaint = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtcompanym = New System.Windows.Forms.TextBox()
        Me.dtpdate = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSCustID = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcnamem = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtservicestatus = New System.Windows.Forms.TextBox()
        Me.txtwithspare = New System.Windows.Forms.TextBox()
        Me.txtamcdate = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblcno = New System.Windows.Forms.Label()
        Me.Btnregister = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbold = New System.Windows.Forms.RadioButton()
        Me.Rbnew = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtplacesearch = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtCustIDCmp = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtcom = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtmodel = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtslno = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtcname = New System.Windows.Forms.TextBox()
        Me.txtcomplaint = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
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
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.grpbrandall = New System.Windows.Forms.GroupBox()
        Me.txtCustIDAll = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtcbrandall = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtcmodelall = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtcmeslnoall = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpplaceall = New System.Windows.Forms.GroupBox()
        Me.txtcplaceall = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.grpnameall = New System.Windows.Forms.GroupBox()
        Me.txtcnameall = New System.Windows.Forms.TextBox()
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.txtComplaintRegno = New System.Windows.Forms.TextBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.lblMachineId = New System.Windows.Forms.Label()
        Me.ProgressBackgroundForOnline1 = New evleto.ProgressBackgroundForOnline()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.grpbrandall.SuspendLayout()
        Me.grpplaceall.SuspendLayout()
        Me.grpnameall.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bntselect1, Me.colcustc, Me.colcname, Me.colph, Me.colComany, Me.colmodel, Me.colslno, Me.colamc, Me.colduedate, Me.colwithspare, Me.colservicestatus, Me.coladdress, Me.colCustID, Me.colmanchineID})
        Me.dgv.Location = New System.Drawing.Point(3, 212)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(1001, 216)
        Me.dgv.TabIndex = 5
        '
        'bntselect1
        '
        Me.bntselect1.FillWeight = 0.001027826!
        Me.bntselect1.HeaderText = ""
        Me.bntselect1.Name = "bntselect1"
        Me.bntselect1.ReadOnly = True
        Me.bntselect1.Text = "Select"
        Me.bntselect1.UseColumnTextForButtonValue = True
        Me.bntselect1.Width = 80
        '
        'colcustc
        '
        Me.colcustc.FillWeight = 0.01043854!
        Me.colcustc.HeaderText = "Customer "
        Me.colcustc.Name = "colcustc"
        Me.colcustc.ReadOnly = True
        Me.colcustc.Width = 150
        '
        'colcname
        '
        Me.colcname.FillWeight = 0.0504949!
        Me.colcname.HeaderText = "Place"
        Me.colcname.Name = "colcname"
        Me.colcname.ReadOnly = True
        Me.colcname.Width = 170
        '
        'colph
        '
        Me.colph.FillWeight = 0.2477725!
        Me.colph.HeaderText = "Phone"
        Me.colph.Name = "colph"
        Me.colph.ReadOnly = True
        '
        'colComany
        '
        Me.colComany.FillWeight = 29.57104!
        Me.colComany.HeaderText = "Make"
        Me.colComany.Name = "colComany"
        Me.colComany.ReadOnly = True
        Me.colComany.Width = 125
        '
        'colmodel
        '
        Me.colmodel.FillWeight = 145.6365!
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        Me.colmodel.Width = 125
        '
        'colslno
        '
        Me.colslno.FillWeight = 717.259!
        Me.colslno.HeaderText = "MeSlno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 125
        '
        'colamc
        '
        Me.colamc.HeaderText = "Amc Status"
        Me.colamc.Name = "colamc"
        Me.colamc.ReadOnly = True
        '
        'colduedate
        '
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colduedate.DefaultCellStyle = DataGridViewCellStyle6
        Me.colduedate.HeaderText = "DueDate"
        Me.colduedate.Name = "colduedate"
        Me.colduedate.ReadOnly = True
        '
        'colwithspare
        '
        Me.colwithspare.HeaderText = "WithSpare"
        Me.colwithspare.Name = "colwithspare"
        Me.colwithspare.ReadOnly = True
        '
        'colservicestatus
        '
        Me.colservicestatus.HeaderText = "ServiceStatus"
        Me.colservicestatus.Name = "colservicestatus"
        Me.colservicestatus.ReadOnly = True
        '
        'coladdress
        '
        Me.coladdress.HeaderText = "Address"
        Me.coladdress.Name = "coladdress"
        Me.coladdress.ReadOnly = True
        '
        'colCustID
        '
        Me.colCustID.HeaderText = "CustID"
        Me.colCustID.Name = "colCustID"
        Me.colCustID.ReadOnly = True
        '
        'colmanchineID
        '
        Me.colmanchineID.HeaderText = "ManchineID"
        Me.colmanchineID.Name = "colmanchineID"
        Me.colmanchineID.ReadOnly = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(539, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 19)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "MeSlno :"
        '
        'txtmodelm
        '
        Me.txtmodelm.Location = New System.Drawing.Point(360, 17)
        Me.txtmodelm.Name = "txtmodelm"
        Me.txtmodelm.Size = New System.Drawing.Size(173, 26)
        Me.txtmodelm.TabIndex = 54
        '
        'txtslnom
        '
        Me.txtslnom.Location = New System.Drawing.Point(609, 17)
        Me.txtslnom.Name = "txtslnom"
        Me.txtslnom.Size = New System.Drawing.Size(173, 26)
        Me.txtslnom.TabIndex = 52
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(298, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 19)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Model :"
        '
        'lblcomplaint
        '
        Me.lblcomplaint.AutoSize = True
        Me.lblcomplaint.BackColor = System.Drawing.Color.Transparent
        Me.lblcomplaint.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcomplaint.ForeColor = System.Drawing.Color.Red
        Me.lblcomplaint.Location = New System.Drawing.Point(29, 553)
        Me.lblcomplaint.Name = "lblcomplaint"
        Me.lblcomplaint.Size = New System.Drawing.Size(94, 19)
        Me.lblcomplaint.TabIndex = 66
        Me.lblcomplaint.Text = "Complaint :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(59, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 19)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Brand :"
        '
        'txtcompanym
        '
        Me.txtcompanym.Location = New System.Drawing.Point(124, 18)
        Me.txtcompanym.Name = "txtcompanym"
        Me.txtcompanym.Size = New System.Drawing.Size(155, 26)
        Me.txtcompanym.TabIndex = 56
        '
        'dtpdate
        '
        Me.dtpdate.Location = New System.Drawing.Point(380, -1)
        Me.dtpdate.Name = "dtpdate"
        Me.dtpdate.Size = New System.Drawing.Size(122, 26)
        Me.dtpdate.TabIndex = 63
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(298, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 16)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "Entry Date :"
        '
        'txtplace
        '
        Me.txtplace.Location = New System.Drawing.Point(522, 23)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(135, 26)
        Me.txtplace.TabIndex = 62
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(463, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 19)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Place :"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtSCustID)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtaddress)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtphone)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtcnamem)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtplace)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 428)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1002, 52)
        Me.GroupBox1.TabIndex = 71
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customer Details"
        '
        'txtSCustID
        '
        Me.txtSCustID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSCustID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSCustID.Location = New System.Drawing.Point(910, 17)
        Me.txtSCustID.Name = "txtSCustID"
        Me.txtSCustID.ReadOnly = True
        Me.txtSCustID.Size = New System.Drawing.Size(84, 26)
        Me.txtSCustID.TabIndex = 90
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(842, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 19)
        Me.Label26.TabIndex = 91
        Me.Label26.Text = "Cust ID :"
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(326, 22)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(130, 26)
        Me.txtaddress.TabIndex = 66
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(253, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 19)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "Address :"
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(721, 19)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(115, 26)
        Me.txtphone.TabIndex = 64
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(663, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 19)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "Phone :"
        '
        'txtcnamem
        '
        Me.txtcnamem.Location = New System.Drawing.Point(127, 22)
        Me.txtcnamem.Name = "txtcnamem"
        Me.txtcnamem.Size = New System.Drawing.Size(121, 26)
        Me.txtcnamem.TabIndex = 59
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(1, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 19)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Customer name :"
        '
        'txtservicestatus
        '
        Me.txtservicestatus.Location = New System.Drawing.Point(923, 509)
        Me.txtservicestatus.Name = "txtservicestatus"
        Me.txtservicestatus.Size = New System.Drawing.Size(50, 26)
        Me.txtservicestatus.TabIndex = 80
        '
        'txtwithspare
        '
        Me.txtwithspare.Location = New System.Drawing.Point(867, 509)
        Me.txtwithspare.Name = "txtwithspare"
        Me.txtwithspare.Size = New System.Drawing.Size(50, 26)
        Me.txtwithspare.TabIndex = 79
        '
        'txtamcdate
        '
        Me.txtamcdate.Location = New System.Drawing.Point(806, 509)
        Me.txtamcdate.Name = "txtamcdate"
        Me.txtamcdate.Size = New System.Drawing.Size(55, 26)
        Me.txtamcdate.TabIndex = 57
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtcompanym)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtmodelm)
        Me.GroupBox2.Controls.Add(Me.txtslnom)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 486)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(789, 49)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Machine Details"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(2, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 19)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Complaint Number"
        '
        'lblcno
        '
        Me.lblcno.AutoSize = True
        Me.lblcno.BackColor = System.Drawing.Color.Transparent
        Me.lblcno.Location = New System.Drawing.Point(229, 4)
        Me.lblcno.Name = "lblcno"
        Me.lblcno.Size = New System.Drawing.Size(39, 19)
        Me.lblcno.TabIndex = 74
        Me.lblcno.Text = "CNO"
        Me.lblcno.Visible = False
        '
        'Btnregister
        '
        Me.Btnregister.BackgroundImage = CType(resources.GetObject("Btnregister.BackgroundImage"), System.Drawing.Image)
        Me.Btnregister.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btnregister.Location = New System.Drawing.Point(718, 547)
        Me.Btnregister.Name = "Btnregister"
        Me.Btnregister.Size = New System.Drawing.Size(84, 29)
        Me.Btnregister.TabIndex = 75
        Me.Btnregister.Text = "Register"
        Me.Btnregister.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.rbold)
        Me.GroupBox3.Controls.Add(Me.Rbnew)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 74)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(151, 53)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Customer Status"
        Me.GroupBox3.Visible = False
        '
        'rbold
        '
        Me.rbold.AutoSize = True
        Me.rbold.Checked = True
        Me.rbold.Location = New System.Drawing.Point(92, 21)
        Me.rbold.Name = "rbold"
        Me.rbold.Size = New System.Drawing.Size(50, 23)
        Me.rbold.TabIndex = 1
        Me.rbold.TabStop = True
        Me.rbold.Text = "Old"
        Me.rbold.UseVisualStyleBackColor = True
        '
        'Rbnew
        '
        Me.Rbnew.AutoSize = True
        Me.Rbnew.Location = New System.Drawing.Point(9, 21)
        Me.Rbnew.Name = "Rbnew"
        Me.Rbnew.Size = New System.Drawing.Size(58, 23)
        Me.Rbnew.TabIndex = 0
        Me.Rbnew.Text = "New"
        Me.Rbnew.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.GroupBox8)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Location = New System.Drawing.Point(2, 138)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(999, 65)
        Me.GroupBox4.TabIndex = 77
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Search for AMC Customers"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(154, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 19)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = ">>"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.txtplacesearch)
        Me.GroupBox8.Location = New System.Drawing.Point(177, 17)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(118, 57)
        Me.GroupBox8.TabIndex = 66
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Place"
        '
        'txtplacesearch
        '
        Me.txtplacesearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtplacesearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtplacesearch.Location = New System.Drawing.Point(6, 21)
        Me.txtplacesearch.Name = "txtplacesearch"
        Me.txtplacesearch.Size = New System.Drawing.Size(106, 26)
        Me.txtplacesearch.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 19)
        Me.Label13.TabIndex = 65
        Me.Label13.Text = ">>"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(300, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 19)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = ">>"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.txtCustIDCmp)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.txtcom)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtmodel)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtslno)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Location = New System.Drawing.Point(333, 11)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(666, 56)
        Me.GroupBox5.TabIndex = 61
        Me.GroupBox5.TabStop = False
        '
        'txtCustIDCmp
        '
        Me.txtCustIDCmp.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCustIDCmp.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCustIDCmp.Location = New System.Drawing.Point(574, 21)
        Me.txtCustIDCmp.Name = "txtCustIDCmp"
        Me.txtCustIDCmp.Size = New System.Drawing.Size(89, 26)
        Me.txtCustIDCmp.TabIndex = 16
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(512, 23)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 19)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "Cust ID :"
        '
        'txtcom
        '
        Me.txtcom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcom.Location = New System.Drawing.Point(68, 21)
        Me.txtcom.Name = "txtcom"
        Me.txtcom.Size = New System.Drawing.Size(72, 26)
        Me.txtcom.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(6, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 19)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Brand :"
        '
        'txtmodel
        '
        Me.txtmodel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtmodel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtmodel.Location = New System.Drawing.Point(212, 21)
        Me.txtmodel.Name = "txtmodel"
        Me.txtmodel.Size = New System.Drawing.Size(81, 26)
        Me.txtmodel.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(146, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 19)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Model :"
        '
        'txtslno
        '
        Me.txtslno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtslno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtslno.Location = New System.Drawing.Point(414, 21)
        Me.txtslno.Name = "txtslno"
        Me.txtslno.Size = New System.Drawing.Size(95, 26)
        Me.txtslno.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(299, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Machine Slno :"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.txtcname)
        Me.GroupBox6.Location = New System.Drawing.Point(32, 17)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(115, 57)
        Me.GroupBox6.TabIndex = 60
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Name"
        '
        'txtcname
        '
        Me.txtcname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcname.Location = New System.Drawing.Point(7, 22)
        Me.txtcname.Name = "txtcname"
        Me.txtcname.Size = New System.Drawing.Size(99, 26)
        Me.txtcname.TabIndex = 0
        '
        'txtcomplaint
        '
        Me.txtcomplaint.Location = New System.Drawing.Point(126, 550)
        Me.txtcomplaint.Name = "txtcomplaint"
        Me.txtcomplaint.Size = New System.Drawing.Size(577, 26)
        Me.txtcomplaint.TabIndex = 57
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(2, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(180, 24)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Complaint Register"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 0.01043854!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Customer code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 112
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 0.0504949!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 111
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 0.2477725!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Place"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 112
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.FillWeight = 1.219365!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 111
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 6.004457!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 112
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.FillWeight = 29.57104!
        Me.DataGridViewTextBoxColumn6.HeaderText = "Slno"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 111
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 145.6365!
        Me.DataGridViewTextBoxColumn7.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 86
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.FillWeight = 717.259!
        Me.DataGridViewTextBoxColumn8.HeaderText = "Slno"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 87
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Amc Status"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "DueDate"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.grpbrandall)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.grpplaceall)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.grpnameall)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 22)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(840, 79)
        Me.GroupBox7.TabIndex = 81
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Search for all customers"
        '
        'grpbrandall
        '
        Me.grpbrandall.BackColor = System.Drawing.Color.Transparent
        Me.grpbrandall.Controls.Add(Me.txtCustIDAll)
        Me.grpbrandall.Controls.Add(Me.Label24)
        Me.grpbrandall.Controls.Add(Me.txtcbrandall)
        Me.grpbrandall.Controls.Add(Me.Label20)
        Me.grpbrandall.Controls.Add(Me.txtcmodelall)
        Me.grpbrandall.Controls.Add(Me.Label21)
        Me.grpbrandall.Controls.Add(Me.txtcmeslnoall)
        Me.grpbrandall.Controls.Add(Me.Label22)
        Me.grpbrandall.Location = New System.Drawing.Point(361, 7)
        Me.grpbrandall.Name = "grpbrandall"
        Me.grpbrandall.Size = New System.Drawing.Size(475, 68)
        Me.grpbrandall.TabIndex = 82
        Me.grpbrandall.TabStop = False
        '
        'txtCustIDAll
        '
        Me.txtCustIDAll.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCustIDAll.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCustIDAll.Location = New System.Drawing.Point(355, 35)
        Me.txtCustIDAll.Name = "txtCustIDAll"
        Me.txtCustIDAll.Size = New System.Drawing.Size(109, 26)
        Me.txtCustIDAll.TabIndex = 85
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(357, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 19)
        Me.Label24.TabIndex = 86
        Me.Label24.Text = "CustID : "
        '
        'txtcbrandall
        '
        Me.txtcbrandall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcbrandall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcbrandall.Location = New System.Drawing.Point(11, 35)
        Me.txtcbrandall.Name = "txtcbrandall"
        Me.txtcbrandall.Size = New System.Drawing.Size(115, 26)
        Me.txtcbrandall.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(16, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 19)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Brand :"
        '
        'txtcmodelall
        '
        Me.txtcmodelall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcmodelall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcmodelall.Location = New System.Drawing.Point(131, 35)
        Me.txtcmodelall.Name = "txtcmodelall"
        Me.txtcmodelall.Size = New System.Drawing.Size(105, 26)
        Me.txtcmodelall.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(136, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 19)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Model :"
        '
        'txtcmeslnoall
        '
        Me.txtcmeslnoall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcmeslnoall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcmeslnoall.Location = New System.Drawing.Point(241, 35)
        Me.txtcmeslnoall.Name = "txtcmeslnoall"
        Me.txtcmeslnoall.Size = New System.Drawing.Size(109, 26)
        Me.txtcmeslnoall.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(243, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(109, 19)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Machine Slno :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(172, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 19)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = ">>"
        '
        'grpplaceall
        '
        Me.grpplaceall.BackColor = System.Drawing.Color.Transparent
        Me.grpplaceall.Controls.Add(Me.txtcplaceall)
        Me.grpplaceall.Location = New System.Drawing.Point(198, 16)
        Me.grpplaceall.Name = "grpplaceall"
        Me.grpplaceall.Size = New System.Drawing.Size(124, 57)
        Me.grpplaceall.TabIndex = 71
        Me.grpplaceall.TabStop = False
        Me.grpplaceall.Text = "Place"
        '
        'txtcplaceall
        '
        Me.txtcplaceall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcplaceall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcplaceall.Location = New System.Drawing.Point(7, 22)
        Me.txtcplaceall.Name = "txtcplaceall"
        Me.txtcplaceall.Size = New System.Drawing.Size(111, 26)
        Me.txtcplaceall.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 19)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = ">>"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(328, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 19)
        Me.Label19.TabIndex = 69
        Me.Label19.Text = ">>"
        '
        'grpnameall
        '
        Me.grpnameall.BackColor = System.Drawing.Color.Transparent
        Me.grpnameall.Controls.Add(Me.txtcnameall)
        Me.grpnameall.Location = New System.Drawing.Point(35, 16)
        Me.grpnameall.Name = "grpnameall"
        Me.grpnameall.Size = New System.Drawing.Size(131, 57)
        Me.grpnameall.TabIndex = 68
        Me.grpnameall.TabStop = False
        Me.grpnameall.Text = "Name"
        '
        'txtcnameall
        '
        Me.txtcnameall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcnameall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcnameall.Location = New System.Drawing.Point(7, 22)
        Me.txtcnameall.Name = "txtcnameall"
        Me.txtcnameall.Size = New System.Drawing.Size(117, 26)
        Me.txtcnameall.TabIndex = 0
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.AnimationTime = 500
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ExpandablePanel1.Controls.Add(Me.GroupBox7)
        Me.ExpandablePanel1.Location = New System.Drawing.Point(155, 28)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(846, 101)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.Color = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.StyleMouseDown.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.StyleMouseDown.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.ExpandablePanel1.StyleMouseDown.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.ExpandablePanel1.StyleMouseDown.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedText
        Me.ExpandablePanel1.StyleMouseOver.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.StyleMouseOver.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotBackground
        Me.ExpandablePanel1.StyleMouseOver.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotBorder
        Me.ExpandablePanel1.StyleMouseOver.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotText
        Me.ExpandablePanel1.TabIndex = 82
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.TitleStyle.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ExpandablePanel1.TitleStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpandablePanel1.TitleStyle.ForeColor.Color = System.Drawing.Color.Black
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleStyleMouseDown.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ExpandablePanel1.TitleStyleMouseDown.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ExpandablePanel1.TitleStyleMouseOver.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ExpandablePanel1.TitleText = "Search for all customers"
        '
        'txtComplaintRegno
        '
        Me.txtComplaintRegno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtComplaintRegno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtComplaintRegno.Location = New System.Drawing.Point(8, 49)
        Me.txtComplaintRegno.Name = "txtComplaintRegno"
        Me.txtComplaintRegno.ReadOnly = True
        Me.txtComplaintRegno.Size = New System.Drawing.Size(117, 26)
        Me.txtComplaintRegno.TabIndex = 83
        '
        'BtnPrint
        '
        Me.BtnPrint.BackgroundImage = CType(resources.GetObject("BtnPrint.BackgroundImage"), System.Drawing.Image)
        Me.BtnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnPrint.Location = New System.Drawing.Point(803, 547)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(84, 29)
        Me.BtnPrint.TabIndex = 84
        Me.BtnPrint.Text = "&Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSearch.Location = New System.Drawing.Point(866, 0)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(132, 26)
        Me.txtSearch.TabIndex = 85
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Cambria", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Green
        Me.Label23.Location = New System.Drawing.Point(725, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(139, 19)
        Me.Label23.TabIndex = 86
        Me.Label23.Text = "Search By CmpNo:"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.BackgroundImage = CType(resources.GetObject("BtnRefresh.BackgroundImage"), System.Drawing.Image)
        Me.BtnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnRefresh.Location = New System.Drawing.Point(887, 547)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(84, 29)
        Me.BtnRefresh.TabIndex = 87
        Me.BtnRefresh.Text = "&ReFresh"
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'lblMachineId
        '
        Me.lblMachineId.AutoSize = True
        Me.lblMachineId.BackColor = System.Drawing.Color.Transparent
        Me.lblMachineId.Location = New System.Drawing.Point(916, 483)
        Me.lblMachineId.Name = "lblMachineId"
        Me.lblMachineId.Size = New System.Drawing.Size(67, 19)
        Me.lblMachineId.TabIndex = 92
        Me.lblMachineId.Text = "Cust ID :"
        '
        'ProgressBackgroundForOnline1
        '
        Me.ProgressBackgroundForOnline1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBackgroundForOnline1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBackgroundForOnline1.ComplaintRecords = True
        Me.ProgressBackgroundForOnline1.customerrecords = False
        Me.ProgressBackgroundForOnline1.EnggStock = False
        Me.ProgressBackgroundForOnline1.Font = New System.Drawing.Font("Californian FB", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBackgroundForOnline1.Location = New System.Drawing.Point(6, 588)
        Me.ProgressBackgroundForOnline1.MachineHistory = False
        Me.ProgressBackgroundForOnline1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ProgressBackgroundForOnline1.Name = "ProgressBackgroundForOnline1"
        Me.ProgressBackgroundForOnline1.ServiceDetails = True
        Me.ProgressBackgroundForOnline1.ServiceEngineer = True
        Me.ProgressBackgroundForOnline1.ServiceMaster = True
        Me.ProgressBackgroundForOnline1.ServiceSpares = False
        Me.ProgressBackgroundForOnline1.Size = New System.Drawing.Size(992, 21)
        Me.ProgressBackgroundForOnline1.StampingDetails = False
        Me.ProgressBackgroundForOnline1.TabIndex = 93
        '
        'complaintregisterOld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1008, 621)
        Me.Controls.Add(Me.ProgressBackgroundForOnline1)
        Me.Controls.Add(Me.lblMachineId)
        Me.Controls.Add(Me.BtnRefresh)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.txtComplaintRegno)
        Me.Controls.Add(Me.ExpandablePanel1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtcomplaint)
        Me.Controls.Add(Me.txtservicestatus)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.txtwithspare)
        Me.Controls.Add(Me.Btnregister)
        Me.Controls.Add(Me.lblcno)
        Me.Controls.Add(Me.txtamcdate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblcomplaint)
        Me.Controls.Add(Me.dtpdate)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dgv)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "complaintregisterOld"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.grpbrandall.ResumeLayout(False)
        Me.grpbrandall.PerformLayout()
        Me.grpplaceall.ResumeLayout(False)
        Me.grpplaceall.PerformLayout()
        Me.grpnameall.ResumeLayout(False)
        Me.grpnameall.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
