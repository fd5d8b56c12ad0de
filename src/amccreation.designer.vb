Partial Class amccreation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(amccreation))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.chkStatus = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtsaledate = New System.Windows.Forms.DateTimePicker
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rbold = New System.Windows.Forms.RadioButton
        Me.Rbnew = New System.Windows.Forms.RadioButton
        Me.txtguaranty = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnprint = New System.Windows.Forms.Button
        Me.txtfyear = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtplace = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtphone = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtcnamem = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblSlNo = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtSCustID = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtcompanym = New System.Windows.Forms.ComboBox
        Me.txtmodelm = New System.Windows.Forms.ComboBox
        Me.txtslnom = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.Button1 = New System.Windows.Forms.Button
        Me.Dgv1 = New System.Windows.Forms.DataGridView
        Me.colsl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRemove = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colModelm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMSl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMachineID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOldorNew = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnrenew = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnAddnew = New System.Windows.Forms.Button
        Me.txtamount = New System.Windows.Forms.TextBox
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtcname = New System.Windows.Forms.TextBox
        Me.grpnameall = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtcnameall = New System.Windows.Forms.TextBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblServiceStatus = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.lblOldMachineID = New System.Windows.Forms.Label
        Me.lblMachineID = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnModify = New System.Windows.Forms.Button
        Me.cmbSearch = New System.Windows.Forms.ComboBox
        Me.txtAmcNo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.dtpdate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.bntselect1 = New System.Windows.Forms.DataGridViewButtonColumn
        Me.coplcustomer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colplace = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colphone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colComany = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colwarrantyperiod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colduedate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCustID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCSLNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSpare = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coltin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcst = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMachiineID1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.grpnameall.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'chkStatus
        '
        Me.chkStatus.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStatus.Location = New System.Drawing.Point(377, 25)
        Me.chkStatus.Name = "chkStatus"
        Me.HelpProvider1.SetShowHelp(Me.chkStatus, True)
        Me.chkStatus.Size = New System.Drawing.Size(77, 20)
        Me.chkStatus.TabIndex = 229
        Me.chkStatus.Text = "Qty"
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.FillWeight = 0.1388516!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Customer code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 159
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.FillWeight = 1.073598!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 160
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 8.439406!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Place"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 160
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 66.482!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 160
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 523.8578!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 159
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Slno"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 160
        '
        'txtsaledate
        '
        Me.txtsaledate.Location = New System.Drawing.Point(846, 381)
        Me.txtsaledate.Name = "txtsaledate"
        Me.txtsaledate.Size = New System.Drawing.Size(35, 24)
        Me.txtsaledate.TabIndex = 66
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.rbold)
        Me.GroupBox7.Controls.Add(Me.Rbnew)
        Me.GroupBox7.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(193, 9)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(163, 51)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Select Customer Type"
        '
        'rbold
        '
        Me.rbold.AutoSize = True
        Me.rbold.Checked = True
        Me.rbold.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.rbold.Location = New System.Drawing.Point(76, 20)
        Me.rbold.Name = "rbold"
        Me.rbold.Size = New System.Drawing.Size(47, 20)
        Me.rbold.TabIndex = 1
        Me.rbold.TabStop = True
        Me.rbold.Text = "Old"
        Me.rbold.UseVisualStyleBackColor = True
        '
        'Rbnew
        '
        Me.Rbnew.AutoSize = True
        Me.Rbnew.ForeColor = System.Drawing.Color.Red
        Me.Rbnew.Location = New System.Drawing.Point(9, 20)
        Me.Rbnew.Name = "Rbnew"
        Me.Rbnew.Size = New System.Drawing.Size(52, 20)
        Me.Rbnew.TabIndex = 0
        Me.Rbnew.Text = "New"
        Me.Rbnew.UseVisualStyleBackColor = True
        '
        'txtguaranty
        '
        Me.txtguaranty.Location = New System.Drawing.Point(693, 481)
        Me.txtguaranty.Name = "txtguaranty"
        Me.txtguaranty.Size = New System.Drawing.Size(22, 24)
        Me.txtguaranty.TabIndex = 65
        Me.txtguaranty.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rb2)
        Me.GroupBox6.Controls.Add(Me.rb1)
        Me.GroupBox6.Location = New System.Drawing.Point(693, 378)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(114, 44)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "With Spare AMC"
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.BackColor = System.Drawing.Color.Transparent
        Me.rb2.Location = New System.Drawing.Point(53, 20)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(44, 20)
        Me.rb2.TabIndex = 0
        Me.rb2.TabStop = True
        Me.rb2.Text = "Yes"
        Me.rb2.UseVisualStyleBackColor = False
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.BackColor = System.Drawing.Color.Transparent
        Me.rb1.Location = New System.Drawing.Point(9, 20)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(42, 20)
        Me.rb1.TabIndex = 1
        Me.rb1.TabStop = True
        Me.rb1.Text = "No"
        Me.rb1.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(-2, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(186, 23)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "AMC Entry/Renewal"
        '
        'btnprint
        '
        Me.btnprint.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprint.Location = New System.Drawing.Point(615, 570)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(78, 28)
        Me.btnprint.TabIndex = 12
        Me.btnprint.Text = "&Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(415, 154)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(190, 24)
        Me.txtfyear.TabIndex = 221
        Me.txtfyear.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtplace)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtAddress)
        Me.GroupBox2.Controls.Add(Me.txtphone)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtcnamem)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lblSlNo)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 268)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(914, 52)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Customer Details"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(208, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 16)
        Me.Label14.TabIndex = 64
        Me.Label14.Text = "Address:"
        '
        'txtplace
        '
        Me.txtplace.Location = New System.Drawing.Point(568, 18)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(174, 24)
        Me.txtplace.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(747, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Phone :"
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(270, 18)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(234, 24)
        Me.txtAddress.TabIndex = 1
        '
        'txtphone
        '
        Me.txtphone.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtphone.Location = New System.Drawing.Point(800, 18)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(103, 24)
        Me.txtphone.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(519, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 16)
        Me.Label11.TabIndex = 62
        Me.Label11.Text = "Place :"
        '
        'txtcnamem
        '
        Me.txtcnamem.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcnamem.Location = New System.Drawing.Point(52, 18)
        Me.txtcnamem.Name = "txtcnamem"
        Me.txtcnamem.Size = New System.Drawing.Size(154, 24)
        Me.txtcnamem.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(1, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 16)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Name :"
        '
        'lblSlNo
        '
        Me.lblSlNo.AutoSize = True
        Me.lblSlNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSlNo.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlNo.Location = New System.Drawing.Point(812, -23)
        Me.lblSlNo.Name = "lblSlNo"
        Me.lblSlNo.Size = New System.Drawing.Size(18, 20)
        Me.lblSlNo.TabIndex = 59
        Me.lblSlNo.Text = "0"
        Me.lblSlNo.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(809, 243)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(51, 16)
        Me.Label23.TabIndex = 227
        Me.Label23.Text = "CustID :"
        Me.Label23.Visible = False
        '
        'txtSCustID
        '
        Me.txtSCustID.Location = New System.Drawing.Point(862, 239)
        Me.txtSCustID.Name = "txtSCustID"
        Me.txtSCustID.Size = New System.Drawing.Size(50, 24)
        Me.txtSCustID.TabIndex = 226
        Me.txtSCustID.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtcompanym)
        Me.GroupBox1.Controls.Add(Me.txtmodelm)
        Me.GroupBox1.Controls.Add(Me.txtslnom)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.chkStatus)
        Me.GroupBox1.Controls.Add(Me.Dgv1)
        Me.GroupBox1.Controls.Add(Me.BtnAdd)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 329)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(679, 227)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add Machine Details"
        '
        'txtcompanym
        '
        Me.txtcompanym.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcompanym.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtcompanym.FormattingEnabled = True
        Me.txtcompanym.Location = New System.Drawing.Point(47, 23)
        Me.txtcompanym.Name = "txtcompanym"
        Me.txtcompanym.Size = New System.Drawing.Size(135, 24)
        Me.txtcompanym.TabIndex = 0
        '
        'txtmodelm
        '
        Me.txtmodelm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtmodelm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtmodelm.FormattingEnabled = True
        Me.txtmodelm.Location = New System.Drawing.Point(236, 23)
        Me.txtmodelm.Name = "txtmodelm"
        Me.txtmodelm.Size = New System.Drawing.Size(135, 24)
        Me.txtmodelm.TabIndex = 1
        '
        'txtslnom
        '
        Me.txtslnom.DisplayMember = "Text"
        Me.txtslnom.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtslnom.FormattingEnabled = True
        Me.txtslnom.ItemHeight = 18
        Me.txtslnom.Location = New System.Drawing.Point(465, 23)
        Me.txtslnom.Name = "txtslnom"
        Me.txtslnom.Size = New System.Drawing.Size(121, 24)
        Me.txtslnom.TabIndex = 2
        Me.txtslnom.WatermarkText = "MeSlNo"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(631, 23)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(44, 26)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&Clear"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        Me.Dgv1.BackgroundColor = System.Drawing.SystemColors.ControlDark
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colsl, Me.colRemove, Me.colCompany, Me.colModelm, Me.colMSl, Me.colMachineID, Me.colOldorNew})
        Me.Dgv1.Location = New System.Drawing.Point(8, 52)
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.ReadOnly = True
        Me.Dgv1.RowHeadersVisible = False
        Me.Dgv1.Size = New System.Drawing.Size(664, 164)
        Me.Dgv1.TabIndex = 5
        '
        'colsl
        '
        Me.colsl.HeaderText = "Sl."
        Me.colsl.Name = "colsl"
        Me.colsl.ReadOnly = True
        Me.colsl.Width = 50
        '
        'colRemove
        '
        Me.colRemove.HeaderText = ""
        Me.colRemove.Name = "colRemove"
        Me.colRemove.ReadOnly = True
        Me.colRemove.Width = 80
        '
        'colCompany
        '
        Me.colCompany.HeaderText = "Company"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.ReadOnly = True
        Me.colCompany.Width = 200
        '
        'colModelm
        '
        Me.colModelm.HeaderText = "Model"
        Me.colModelm.Name = "colModelm"
        Me.colModelm.ReadOnly = True
        Me.colModelm.Width = 180
        '
        'colMSl
        '
        Me.colMSl.HeaderText = "MeSlNo"
        Me.colMSl.Name = "colMSl"
        Me.colMSl.ReadOnly = True
        Me.colMSl.Width = 150
        '
        'colMachineID
        '
        Me.colMachineID.HeaderText = "MachineID"
        Me.colMachineID.Name = "colMachineID"
        Me.colMachineID.ReadOnly = True
        '
        'colOldorNew
        '
        Me.colOldorNew.HeaderText = "OldorNew"
        Me.colOldorNew.Name = "colOldorNew"
        Me.colOldorNew.ReadOnly = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Location = New System.Drawing.Point(589, 23)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(43, 26)
        Me.BtnAdd.TabIndex = 3
        Me.BtnAdd.Text = "&Add"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(2, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 16)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Make :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(186, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 16)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Model :"
        '
        'btnRemove
        '
        Me.btnRemove.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.Location = New System.Drawing.Point(769, 570)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(78, 28)
        Me.btnRemove.TabIndex = 14
        Me.btnRemove.Text = "R&emove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnrenew
        '
        Me.btnrenew.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrenew.Location = New System.Drawing.Point(538, 570)
        Me.btnrenew.Name = "btnrenew"
        Me.btnrenew.Size = New System.Drawing.Size(78, 28)
        Me.btnrenew.TabIndex = 11
        Me.btnrenew.Text = "&Submit"
        Me.btnrenew.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(689, 430)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "AMC AMOUNT :"
        '
        'btnAddnew
        '
        Me.btnAddnew.Location = New System.Drawing.Point(694, 348)
        Me.btnAddnew.Name = "btnAddnew"
        Me.btnAddnew.Size = New System.Drawing.Size(116, 25)
        Me.btnAddnew.TabIndex = 16
        Me.btnAddnew.Text = "Add new machine"
        Me.btnAddnew.UseVisualStyleBackColor = True
        '
        'txtamount
        '
        Me.txtamount.Location = New System.Drawing.Point(787, 427)
        Me.txtamount.Name = "txtamount"
        Me.txtamount.Size = New System.Drawing.Size(112, 24)
        Me.txtamount.TabIndex = 10
        '
        'dgv
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bntselect1, Me.coplcustomer, Me.colplace, Me.colphone, Me.colComany, Me.colmodel, Me.colslno, Me.colwarrantyperiod, Me.colduedate, Me.colAddress, Me.colCustID, Me.colAmount, Me.colCSLNo, Me.colSpare, Me.coltin, Me.colcst, Me.colMachiineID1})
        Me.dgv.GridColor = System.Drawing.Color.DimGray
        Me.dgv.Location = New System.Drawing.Point(3, 65)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(915, 172)
        Me.dgv.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtcname)
        Me.GroupBox4.Location = New System.Drawing.Point(601, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(169, 56)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Search Amc Customers"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(6, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 16)
        Me.Label12.TabIndex = 236
        Me.Label12.Text = "By Name"
        '
        'txtcname
        '
        Me.txtcname.Location = New System.Drawing.Point(7, 30)
        Me.txtcname.Name = "txtcname"
        Me.txtcname.Size = New System.Drawing.Size(155, 24)
        Me.txtcname.TabIndex = 0
        '
        'grpnameall
        '
        Me.grpnameall.BackColor = System.Drawing.Color.Transparent
        Me.grpnameall.Controls.Add(Me.Label4)
        Me.grpnameall.Controls.Add(Me.txtcnameall)
        Me.grpnameall.Location = New System.Drawing.Point(395, 4)
        Me.grpnameall.Name = "grpnameall"
        Me.grpnameall.Size = New System.Drawing.Size(169, 56)
        Me.grpnameall.TabIndex = 1
        Me.grpnameall.TabStop = False
        Me.grpnameall.Text = "Search All Customers"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(9, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 16)
        Me.Label4.TabIndex = 235
        Me.Label4.Text = "By Name"
        '
        'txtcnameall
        '
        Me.txtcnameall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcnameall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcnameall.Location = New System.Drawing.Point(7, 30)
        Me.txtcnameall.Name = "txtcnameall"
        Me.txtcnameall.Size = New System.Drawing.Size(155, 24)
        Me.txtcnameall.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(846, 570)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(78, 28)
        Me.btnRefresh.TabIndex = 15
        Me.btnRefresh.Text = "Re&fresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(568, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 20)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = ">>"
        '
        'lblServiceStatus
        '
        Me.lblServiceStatus.AutoSize = True
        Me.lblServiceStatus.Location = New System.Drawing.Point(396, 573)
        Me.lblServiceStatus.Name = "lblServiceStatus"
        Me.lblServiceStatus.Size = New System.Drawing.Size(52, 16)
        Me.lblServiceStatus.TabIndex = 232
        Me.lblServiceStatus.Text = "Label25"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(362, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 20)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = ">>"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PanelEx1.Controls.Add(Me.lblOldMachineID)
        Me.PanelEx1.Controls.Add(Me.lblMachineID)
        Me.PanelEx1.Controls.Add(Me.Label3)
        Me.PanelEx1.Controls.Add(Me.btnModify)
        Me.PanelEx1.Controls.Add(Me.Label18)
        Me.PanelEx1.Controls.Add(Me.lblServiceStatus)
        Me.PanelEx1.Controls.Add(Me.Label2)
        Me.PanelEx1.Controls.Add(Me.btnRefresh)
        Me.PanelEx1.Controls.Add(Me.grpnameall)
        Me.PanelEx1.Controls.Add(Me.cmbSearch)
        Me.PanelEx1.Controls.Add(Me.GroupBox4)
        Me.PanelEx1.Controls.Add(Me.Label23)
        Me.PanelEx1.Controls.Add(Me.txtSCustID)
        Me.PanelEx1.Controls.Add(Me.txtAmcNo)
        Me.PanelEx1.Controls.Add(Me.dgv)
        Me.PanelEx1.Controls.Add(Me.Label10)
        Me.PanelEx1.Controls.Add(Me.dtpdate)
        Me.PanelEx1.Controls.Add(Me.Label1)
        Me.PanelEx1.Controls.Add(Me.txtamount)
        Me.PanelEx1.Controls.Add(Me.btnAddnew)
        Me.PanelEx1.Controls.Add(Me.Label5)
        Me.PanelEx1.Controls.Add(Me.btnrenew)
        Me.PanelEx1.Controls.Add(Me.btnRemove)
        Me.PanelEx1.Controls.Add(Me.GroupBox1)
        Me.PanelEx1.Controls.Add(Me.GroupBox2)
        Me.PanelEx1.Controls.Add(Me.txtfyear)
        Me.PanelEx1.Controls.Add(Me.btnprint)
        Me.PanelEx1.Controls.Add(Me.Label13)
        Me.PanelEx1.Controls.Add(Me.GroupBox6)
        Me.PanelEx1.Controls.Add(Me.txtguaranty)
        Me.PanelEx1.Controls.Add(Me.GroupBox7)
        Me.PanelEx1.Controls.Add(Me.txtsaledate)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(926, 606)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.LightBlue
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.SystemColors.ControlDark
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'lblOldMachineID
        '
        Me.lblOldMachineID.AutoSize = True
        Me.lblOldMachineID.BackColor = System.Drawing.Color.Transparent
        Me.lblOldMachineID.ForeColor = System.Drawing.Color.Red
        Me.lblOldMachineID.Location = New System.Drawing.Point(743, 481)
        Me.lblOldMachineID.Name = "lblOldMachineID"
        Me.lblOldMachineID.Size = New System.Drawing.Size(96, 16)
        Me.lblOldMachineID.TabIndex = 236
        Me.lblOldMachineID.Text = "AMC AMOUNT :"
        Me.lblOldMachineID.Visible = False
        '
        'lblMachineID
        '
        Me.lblMachineID.AutoSize = True
        Me.lblMachineID.BackColor = System.Drawing.Color.Transparent
        Me.lblMachineID.ForeColor = System.Drawing.Color.Red
        Me.lblMachineID.Location = New System.Drawing.Point(711, 508)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(96, 16)
        Me.lblMachineID.TabIndex = 235
        Me.lblMachineID.Text = "AMC AMOUNT :"
        Me.lblMachineID.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(318, 241)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(370, 16)
        Me.Label3.TabIndex = 234
        Me.Label3.Text = "Ctrl+F -to Find Prv. Amc Entries for Reprint/Modify/Remove"
        '
        'btnModify
        '
        Me.btnModify.Enabled = False
        Me.btnModify.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModify.Location = New System.Drawing.Point(692, 570)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(78, 28)
        Me.btnModify.TabIndex = 13
        Me.btnModify.Text = "&Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'cmbSearch
        '
        Me.cmbSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSearch.FormattingEnabled = True
        Me.cmbSearch.Location = New System.Drawing.Point(228, 240)
        Me.cmbSearch.Name = "cmbSearch"
        Me.cmbSearch.Size = New System.Drawing.Size(86, 24)
        Me.cmbSearch.TabIndex = 5
        Me.cmbSearch.Visible = False
        '
        'txtAmcNo
        '
        Me.txtAmcNo.Location = New System.Drawing.Point(228, 239)
        Me.txtAmcNo.Name = "txtAmcNo"
        Me.txtAmcNo.ReadOnly = True
        Me.txtAmcNo.Size = New System.Drawing.Size(83, 24)
        Me.txtAmcNo.TabIndex = 229
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(161, 242)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 16)
        Me.Label10.TabIndex = 228
        Me.Label10.Text = "Entry No :"
        '
        'dtpdate
        '
        Me.dtpdate.Location = New System.Drawing.Point(56, 239)
        Me.dtpdate.Name = "dtpdate"
        Me.dtpdate.Size = New System.Drawing.Size(99, 24)
        Me.dtpdate.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 242)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Date  :"
        '
        'bntselect1
        '
        Me.bntselect1.DataPropertyName = "bntselect1"
        Me.bntselect1.FillWeight = 0.008232719!
        Me.bntselect1.HeaderText = ""
        Me.bntselect1.Name = "bntselect1"
        Me.bntselect1.ReadOnly = True
        Me.bntselect1.Text = "Select"
        Me.bntselect1.UseColumnTextForButtonValue = True
        Me.bntselect1.Width = 70
        '
        'coplcustomer
        '
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.coplcustomer.DefaultCellStyle = DataGridViewCellStyle4
        Me.coplcustomer.FillWeight = 0.1388516!
        Me.coplcustomer.HeaderText = "Customer"
        Me.coplcustomer.Name = "coplcustomer"
        Me.coplcustomer.ReadOnly = True
        Me.coplcustomer.Width = 200
        '
        'colplace
        '
        Me.colplace.HeaderText = "Place"
        Me.colplace.Name = "colplace"
        Me.colplace.ReadOnly = True
        Me.colplace.Width = 200
        '
        'colphone
        '
        Me.colphone.HeaderText = "Phone"
        Me.colphone.Name = "colphone"
        Me.colphone.ReadOnly = True
        '
        'colComany
        '
        Me.colComany.FillWeight = 8.439406!
        Me.colComany.HeaderText = "Make"
        Me.colComany.Name = "colComany"
        Me.colComany.ReadOnly = True
        Me.colComany.Visible = False
        Me.colComany.Width = 160
        '
        'colmodel
        '
        Me.colmodel.FillWeight = 66.482!
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        Me.colmodel.Visible = False
        Me.colmodel.Width = 160
        '
        'colslno
        '
        Me.colslno.FillWeight = 523.8578!
        Me.colslno.HeaderText = "MeSlno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Visible = False
        Me.colslno.Width = 160
        '
        'colwarrantyperiod
        '
        Me.colwarrantyperiod.HeaderText = "Amc Status"
        Me.colwarrantyperiod.Name = "colwarrantyperiod"
        Me.colwarrantyperiod.ReadOnly = True
        Me.colwarrantyperiod.Visible = False
        '
        'colduedate
        '
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colduedate.DefaultCellStyle = DataGridViewCellStyle5
        Me.colduedate.HeaderText = "DueDate"
        Me.colduedate.Name = "colduedate"
        Me.colduedate.ReadOnly = True
        Me.colduedate.Visible = False
        Me.colduedate.Width = 130
        '
        'colAddress
        '
        Me.colAddress.HeaderText = "Address"
        Me.colAddress.Name = "colAddress"
        Me.colAddress.ReadOnly = True
        Me.colAddress.Width = 240
        '
        'colCustID
        '
        Me.colCustID.HeaderText = "CustID"
        Me.colCustID.Name = "colCustID"
        Me.colCustID.ReadOnly = True
        '
        'colAmount
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle6
        Me.colAmount.HeaderText = "AMC Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.ReadOnly = True
        Me.colAmount.Visible = False
        Me.colAmount.Width = 150
        '
        'colCSLNo
        '
        Me.colCSLNo.HeaderText = "SlNO"
        Me.colCSLNo.Name = "colCSLNo"
        Me.colCSLNo.ReadOnly = True
        Me.colCSLNo.Visible = False
        '
        'colSpare
        '
        Me.colSpare.HeaderText = "Spare Status"
        Me.colSpare.Name = "colSpare"
        Me.colSpare.ReadOnly = True
        Me.colSpare.Visible = False
        Me.colSpare.Width = 120
        '
        'coltin
        '
        Me.coltin.HeaderText = "Tin"
        Me.coltin.Name = "coltin"
        Me.coltin.ReadOnly = True
        '
        'colcst
        '
        Me.colcst.HeaderText = "CST"
        Me.colcst.Name = "colcst"
        Me.colcst.ReadOnly = True
        '
        'colMachiineID1
        '
        Me.colMachiineID1.HeaderText = "MachineID"
        Me.colMachiineID1.Name = "colMachiineID1"
        Me.colMachiineID1.ReadOnly = True
        '
        'amccreation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(926, 606)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "amccreation"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "::: ::: ::: ::: ::: :::"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpnameall.ResumeLayout(False)
        Me.grpnameall.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
