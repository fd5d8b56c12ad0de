<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OldCustomerEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnAddnew = New System.Windows.Forms.Button()
        Me.cbomodel = New System.Windows.Forms.ComboBox()
        Me.txtStampingQuarter = New System.Windows.Forms.TextBox()
        Me.cbocompany = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpStampDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtslnom = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCustID = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txttin = New System.Windows.Forms.TextBox()
        Me.txtcst = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcnamem = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblcno = New System.Windows.Forms.Label()
        Me.BtnSubmit = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colplace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcapacity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStampdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colphone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.collmo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcircle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpanchayath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCustID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMachineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblMachineID = New System.Windows.Forms.Label()
        Me.cbopanchayath = New System.Windows.Forms.ComboBox()
        Me.txtcerno = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtlmoregion = New System.Windows.Forms.TextBox()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtlmo = New System.Windows.Forms.TextBox()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtsearchlmo = New System.Windows.Forms.TextBox()
        Me.lblLmo = New System.Windows.Forms.Label()
        Me.txtSearchSlno = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSearchCustName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtmodcompany = New System.Windows.Forms.TextBox()
        Me.txtmodmodel = New System.Windows.Forms.TextBox()
        Me.txtmodslno = New System.Windows.Forms.TextBox()
        Me.lblCom = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.lblMeSlno = New System.Windows.Forms.Label()
        Me.lblCustID = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtgst = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btnAddnew)
        Me.GroupBox2.Controls.Add(Me.cbomodel)
        Me.GroupBox2.Controls.Add(Me.txtStampingQuarter)
        Me.GroupBox2.Controls.Add(Me.cbocompany)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.dtpStampDate)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtslnom)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(995, 69)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Machine Details"
        '
        'btnAddnew
        '
        Me.btnAddnew.Location = New System.Drawing.Point(420, 41)
        Me.btnAddnew.Name = "btnAddnew"
        Me.btnAddnew.Size = New System.Drawing.Size(133, 27)
        Me.btnAddnew.TabIndex = 161
        Me.btnAddnew.Text = "Add new machine"
        Me.btnAddnew.UseVisualStyleBackColor = True
        '
        'cbomodel
        '
        Me.cbomodel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbomodel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbomodel.FormattingEnabled = True
        Me.cbomodel.Location = New System.Drawing.Point(204, 40)
        Me.cbomodel.Name = "cbomodel"
        Me.cbomodel.Size = New System.Drawing.Size(210, 25)
        Me.cbomodel.TabIndex = 1
        '
        'txtStampingQuarter
        '
        Me.txtStampingQuarter.Location = New System.Drawing.Point(848, 43)
        Me.txtStampingQuarter.Name = "txtStampingQuarter"
        Me.txtStampingQuarter.ReadOnly = True
        Me.txtStampingQuarter.Size = New System.Drawing.Size(146, 25)
        Me.txtStampingQuarter.TabIndex = 4
        '
        'cbocompany
        '
        Me.cbocompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocompany.FormattingEnabled = True
        Me.cbocompany.Location = New System.Drawing.Point(7, 40)
        Me.cbocompany.Name = "cbocompany"
        Me.cbocompany.Size = New System.Drawing.Size(191, 25)
        Me.cbocompany.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(845, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 17)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Stamping Quarter :"
        '
        'dtpStampDate
        '
        Me.dtpStampDate.Location = New System.Drawing.Point(706, 40)
        Me.dtpStampDate.Name = "dtpStampDate"
        Me.dtpStampDate.Size = New System.Drawing.Size(136, 25)
        Me.dtpStampDate.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(703, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 17)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Prev. Stamping date :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 19)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Make :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(555, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 19)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "MeSlno :"
        '
        'txtslnom
        '
        Me.txtslnom.Location = New System.Drawing.Point(559, 40)
        Me.txtslnom.Name = "txtslnom"
        Me.txtslnom.Size = New System.Drawing.Size(141, 25)
        Me.txtslnom.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(207, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 19)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Model :"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtgst)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtCustID)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txttin)
        Me.GroupBox1.Controls.Add(Me.txtcst)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtaddress)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtphone)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtcnamem)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtplace)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(996, 62)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customer Details"
        '
        'txtCustID
        '
        Me.txtCustID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCustID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCustID.Location = New System.Drawing.Point(894, 35)
        Me.txtCustID.Name = "txtCustID"
        Me.txtCustID.Size = New System.Drawing.Size(94, 25)
        Me.txtCustID.TabIndex = 131
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(893, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 17)
        Me.Label13.TabIndex = 132
        Me.Label13.Text = "CustID"
        '
        'txttin
        '
        Me.txttin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txttin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txttin.Location = New System.Drawing.Point(594, 35)
        Me.txttin.Name = "txttin"
        Me.txttin.Size = New System.Drawing.Size(93, 25)
        Me.txttin.TabIndex = 127
        '
        'txtcst
        '
        Me.txtcst.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcst.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcst.Location = New System.Drawing.Point(689, 35)
        Me.txtcst.Name = "txtcst"
        Me.txtcst.Size = New System.Drawing.Size(92, 25)
        Me.txtcst.TabIndex = 128
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(697, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 17)
        Me.Label21.TabIndex = 129
        Me.Label21.Text = "Cst :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(597, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 17)
        Me.Label22.TabIndex = 130
        Me.Label22.Text = "Tin :"
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(166, 35)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(143, 25)
        Me.txtaddress.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(163, 17)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 19)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "Address :"
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(469, 35)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(123, 25)
        Me.txtphone.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(466, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 19)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "Phone :"
        '
        'txtcnamem
        '
        Me.txtcnamem.Location = New System.Drawing.Point(5, 35)
        Me.txtcnamem.Name = "txtcnamem"
        Me.txtcnamem.Size = New System.Drawing.Size(158, 25)
        Me.txtcnamem.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(1, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 19)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Customer name :"
        '
        'txtplace
        '
        Me.txtplace.Location = New System.Drawing.Point(312, 35)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(152, 25)
        Me.txtplace.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(310, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 19)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Place :"
        '
        'lblcno
        '
        Me.lblcno.AutoSize = True
        Me.lblcno.Location = New System.Drawing.Point(939, 43)
        Me.lblcno.Name = "lblcno"
        Me.lblcno.Size = New System.Drawing.Size(31, 17)
        Me.lblcno.TabIndex = 131
        Me.lblcno.Text = "cno"
        Me.lblcno.Visible = False
        '
        'BtnSubmit
        '
        Me.BtnSubmit.Location = New System.Drawing.Point(639, 32)
        Me.BtnSubmit.Name = "BtnSubmit"
        Me.BtnSubmit.Size = New System.Drawing.Size(64, 29)
        Me.BtnSubmit.TabIndex = 3
        Me.BtnSubmit.Text = "Submit"
        Me.BtnSubmit.UseVisualStyleBackColor = True
        '
        'dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv.BackgroundColor = System.Drawing.Color.White
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.Column1, Me.colname, Me.colplace, Me.colCompany, Me.colModel, Me.colSlno, Me.colcapacity, Me.colStampdate, Me.colphone, Me.collmo, Me.colcircle, Me.colpanchayath, Me.colCustID, Me.colMachineID})
        Me.dgv.Location = New System.Drawing.Point(2, 223)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(997, 325)
        Me.dgv.TabIndex = 7
        '
        'btnselect
        '
        Me.btnselect.FillWeight = 51.83086!
        Me.btnselect.HeaderText = ""
        Me.btnselect.Name = "btnselect"
        Me.btnselect.ReadOnly = True
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        '
        'Column1
        '
        Me.Column1.FillWeight = 51.83086!
        Me.Column1.HeaderText = "SlNo"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'colname
        '
        Me.colname.FillWeight = 51.83086!
        Me.colname.HeaderText = "Name"
        Me.colname.Name = "colname"
        Me.colname.ReadOnly = True
        '
        'colplace
        '
        Me.colplace.FillWeight = 51.83086!
        Me.colplace.HeaderText = "Place"
        Me.colplace.Name = "colplace"
        Me.colplace.ReadOnly = True
        '
        'colCompany
        '
        Me.colCompany.FillWeight = 51.28137!
        Me.colCompany.HeaderText = "Make"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.ReadOnly = True
        '
        'colModel
        '
        Me.colModel.FillWeight = 51.62144!
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        '
        'colSlno
        '
        Me.colSlno.FillWeight = 51.91379!
        Me.colSlno.HeaderText = "MeSlNo"
        Me.colSlno.Name = "colSlno"
        Me.colSlno.ReadOnly = True
        '
        'colcapacity
        '
        Me.colcapacity.FillWeight = 51.83086!
        Me.colcapacity.HeaderText = "Capacity"
        Me.colcapacity.Name = "colcapacity"
        Me.colcapacity.ReadOnly = True
        '
        'colStampdate
        '
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colStampdate.DefaultCellStyle = DataGridViewCellStyle2
        Me.colStampdate.FillWeight = 52.16516!
        Me.colStampdate.HeaderText = "StampingDate"
        Me.colStampdate.Name = "colStampdate"
        Me.colStampdate.ReadOnly = True
        '
        'colphone
        '
        Me.colphone.FillWeight = 51.83086!
        Me.colphone.HeaderText = "Phone"
        Me.colphone.Name = "colphone"
        Me.colphone.ReadOnly = True
        '
        'collmo
        '
        Me.collmo.FillWeight = 51.83086!
        Me.collmo.HeaderText = "LMO"
        Me.collmo.Name = "collmo"
        Me.collmo.ReadOnly = True
        '
        'colcircle
        '
        Me.colcircle.FillWeight = 51.83086!
        Me.colcircle.HeaderText = "LMO Circle"
        Me.colcircle.Name = "colcircle"
        Me.colcircle.ReadOnly = True
        '
        'colpanchayath
        '
        Me.colpanchayath.FillWeight = 51.83086!
        Me.colpanchayath.HeaderText = "Stamping Office"
        Me.colpanchayath.Name = "colpanchayath"
        Me.colpanchayath.ReadOnly = True
        '
        'colCustID
        '
        Me.colCustID.FillWeight = 51.83086!
        Me.colCustID.HeaderText = "CustID"
        Me.colCustID.Name = "colCustID"
        Me.colCustID.ReadOnly = True
        '
        'colMachineID
        '
        Me.colMachineID.HeaderText = "MachineID"
        Me.colMachineID.Name = "colMachineID"
        Me.colMachineID.ReadOnly = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblMachineID)
        Me.GroupBox6.Controls.Add(Me.lblcno)
        Me.GroupBox6.Controls.Add(Me.cbopanchayath)
        Me.GroupBox6.Controls.Add(Me.txtcerno)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtlmoregion)
        Me.GroupBox6.Controls.Add(Me.btnRemove)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.btnModify)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.txtlmo)
        Me.GroupBox6.Controls.Add(Me.btnrefresh)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.BtnSubmit)
        Me.GroupBox6.Location = New System.Drawing.Point(2, 138)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(998, 64)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "    Lmo Details"
        '
        'lblMachineID
        '
        Me.lblMachineID.AutoSize = True
        Me.lblMachineID.BackColor = System.Drawing.Color.Transparent
        Me.lblMachineID.Location = New System.Drawing.Point(591, 11)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(101, 17)
        Me.lblMachineID.TabIndex = 159
        Me.lblMachineID.Text = "Certificate No :"
        Me.lblMachineID.Visible = False
        '
        'cbopanchayath
        '
        Me.cbopanchayath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbopanchayath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbopanchayath.FormattingEnabled = True
        Me.cbopanchayath.Location = New System.Drawing.Point(5, 35)
        Me.cbopanchayath.Name = "cbopanchayath"
        Me.cbopanchayath.Size = New System.Drawing.Size(147, 25)
        Me.cbopanchayath.TabIndex = 0
        '
        'txtcerno
        '
        Me.txtcerno.Location = New System.Drawing.Point(411, 35)
        Me.txtcerno.Name = "txtcerno"
        Me.txtcerno.Size = New System.Drawing.Size(148, 25)
        Me.txtcerno.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(408, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 17)
        Me.Label2.TabIndex = 158
        Me.Label2.Text = "Certificate No :"
        '
        'txtlmoregion
        '
        Me.txtlmoregion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmoregion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmoregion.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtlmoregion.Location = New System.Drawing.Point(283, 35)
        Me.txtlmoregion.Name = "txtlmoregion"
        Me.txtlmoregion.Size = New System.Drawing.Size(122, 25)
        Me.txtlmoregion.TabIndex = 2
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(769, 32)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(74, 29)
        Me.btnRemove.TabIndex = 6
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(1, 14)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(114, 17)
        Me.Label25.TabIndex = 149
        Me.Label25.Text = "Stamping Office :"
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(703, 32)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(67, 29)
        Me.btnModify.TabIndex = 5
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(278, 14)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 17)
        Me.Label26.TabIndex = 156
        Me.Label26.Text = "Lmo Circle :"
        '
        'txtlmo
        '
        Me.txtlmo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtlmo.Location = New System.Drawing.Point(155, 35)
        Me.txtlmo.Name = "txtlmo"
        Me.txtlmo.Size = New System.Drawing.Size(124, 25)
        Me.txtlmo.TabIndex = 1
        '
        'btnrefresh
        '
        Me.btnrefresh.Location = New System.Drawing.Point(571, 32)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(68, 29)
        Me.btnrefresh.TabIndex = 4
        Me.btnrefresh.Text = "Refresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(154, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 17)
        Me.Label27.TabIndex = 153
        Me.Label27.Text = "Lmo :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtsearchlmo)
        Me.GroupBox3.Controls.Add(Me.lblLmo)
        Me.GroupBox3.Controls.Add(Me.txtSearchSlno)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtSearchCustName)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Font = New System.Drawing.Font("Cambria", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Green
        Me.GroupBox3.Location = New System.Drawing.Point(4, 550)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(736, 70)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Search  By"
        '
        'txtsearchlmo
        '
        Me.txtsearchlmo.Location = New System.Drawing.Point(511, 37)
        Me.txtsearchlmo.Name = "txtsearchlmo"
        Me.txtsearchlmo.Size = New System.Drawing.Size(217, 25)
        Me.txtsearchlmo.TabIndex = 3
        '
        'lblLmo
        '
        Me.lblLmo.AutoSize = True
        Me.lblLmo.Location = New System.Drawing.Point(589, 16)
        Me.lblLmo.Name = "lblLmo"
        Me.lblLmo.Size = New System.Drawing.Size(37, 17)
        Me.lblLmo.TabIndex = 4
        Me.lblLmo.Text = "Lmo"
        '
        'txtSearchSlno
        '
        Me.txtSearchSlno.Location = New System.Drawing.Point(271, 37)
        Me.txtSearchSlno.Name = "txtSearchSlno"
        Me.txtSearchSlno.Size = New System.Drawing.Size(234, 25)
        Me.txtSearchSlno.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(336, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 17)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Machine Slno"
        '
        'txtSearchCustName
        '
        Me.txtSearchCustName.Location = New System.Drawing.Point(5, 37)
        Me.txtSearchCustName.Name = "txtSearchCustName"
        Me.txtSearchCustName.Size = New System.Drawing.Size(260, 25)
        Me.txtSearchCustName.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(83, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Customer Name"
        '
        'txtmodcompany
        '
        Me.txtmodcompany.Location = New System.Drawing.Point(171, 352)
        Me.txtmodcompany.Name = "txtmodcompany"
        Me.txtmodcompany.Size = New System.Drawing.Size(100, 25)
        Me.txtmodcompany.TabIndex = 149
        Me.txtmodcompany.Visible = False
        '
        'txtmodmodel
        '
        Me.txtmodmodel.Location = New System.Drawing.Point(277, 352)
        Me.txtmodmodel.Name = "txtmodmodel"
        Me.txtmodmodel.Size = New System.Drawing.Size(100, 25)
        Me.txtmodmodel.TabIndex = 150
        Me.txtmodmodel.Visible = False
        '
        'txtmodslno
        '
        Me.txtmodslno.Location = New System.Drawing.Point(383, 352)
        Me.txtmodslno.Name = "txtmodslno"
        Me.txtmodslno.Size = New System.Drawing.Size(100, 25)
        Me.txtmodslno.TabIndex = 151
        Me.txtmodslno.Visible = False
        '
        'lblCom
        '
        Me.lblCom.AutoSize = True
        Me.lblCom.BackColor = System.Drawing.Color.Transparent
        Me.lblCom.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCom.Location = New System.Drawing.Point(511, 299)
        Me.lblCom.Name = "lblCom"
        Me.lblCom.Size = New System.Drawing.Size(54, 19)
        Me.lblCom.TabIndex = 162
        Me.lblCom.Text = "Make :"
        Me.lblCom.Visible = False
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.Color.Transparent
        Me.lblModel.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel.Location = New System.Drawing.Point(520, 332)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(60, 19)
        Me.lblModel.TabIndex = 162
        Me.lblModel.Text = "Model :"
        Me.lblModel.Visible = False
        '
        'lblMeSlno
        '
        Me.lblMeSlno.AutoSize = True
        Me.lblMeSlno.BackColor = System.Drawing.Color.Transparent
        Me.lblMeSlno.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeSlno.Location = New System.Drawing.Point(520, 374)
        Me.lblMeSlno.Name = "lblMeSlno"
        Me.lblMeSlno.Size = New System.Drawing.Size(68, 19)
        Me.lblMeSlno.TabIndex = 162
        Me.lblMeSlno.Text = "MeSlno :"
        Me.lblMeSlno.Visible = False
        '
        'lblCustID
        '
        Me.lblCustID.AutoSize = True
        Me.lblCustID.BackColor = System.Drawing.Color.Transparent
        Me.lblCustID.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustID.Location = New System.Drawing.Point(463, 424)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.Size = New System.Drawing.Size(68, 19)
        Me.lblCustID.TabIndex = 163
        Me.lblCustID.Text = "MeSlno :"
        Me.lblCustID.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Cambria", 12.0!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                        Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(2, 203)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(485, 19)
        Me.Label12.TabIndex = 133
        Me.Label12.Text = "Click Select Button corresponding to the record to Modify/Remove"
        '
        'txtgst
        '
        Me.txtgst.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtgst.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtgst.Location = New System.Drawing.Point(785, 34)
        Me.txtgst.Name = "txtgst"
        Me.txtgst.Size = New System.Drawing.Size(107, 25)
        Me.txtgst.TabIndex = 133
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(795, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 17)
        Me.Label14.TabIndex = 134
        Me.Label14.Text = "GST No:"
        '
        'OldCustomerEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(1000, 622)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblCustID)
        Me.Controls.Add(Me.lblMeSlno)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.lblCom)
        Me.Controls.Add(Me.txtmodslno)
        Me.Controls.Add(Me.txtmodmodel)
        Me.Controls.Add(Me.txtmodcompany)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "OldCustomerEntry"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
