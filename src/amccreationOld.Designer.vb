Partial Class amccreationOld
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(amccreationOld))
        Me.txtmodel = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtcom = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtslno = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtcname = New System.Windows.Forms.TextBox
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.dtpdate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtamount = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnrenew = New System.Windows.Forms.Button
        Me.txtmodelm = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtcompanym = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblSlNo = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtslnom = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtplace = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtphone = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtcnamem = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtSsCustIDAmc = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtguaranty = New System.Windows.Forms.TextBox
        Me.txtsaledate = New System.Windows.Forms.DateTimePicker
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rbold = New System.Windows.Forms.RadioButton
        Me.Rbnew = New System.Windows.Forms.RadioButton
        Me.btnprint = New System.Windows.Forms.Button
        Me.txtfyear = New System.Windows.Forms.TextBox
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.grpbrandall = New System.Windows.Forms.GroupBox
        Me.txtCustIDAll = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtcbrandall = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtcmodelall = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtcmeslnoall = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.grpplaceall = New System.Windows.Forms.GroupBox
        Me.txtcplaceall = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.grpnameall = New System.Windows.Forms.GroupBox
        Me.txtcnameall = New System.Windows.Forms.TextBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.txtmodAmcAmt = New System.Windows.Forms.TextBox
        Me.btnAddnew = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtSCustID = New System.Windows.Forms.TextBox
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
        Me.colMachineID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblMachineID = New System.Windows.Forms.Label
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.grpbrandall.SuspendLayout()
        Me.grpplaceall.SuspendLayout()
        Me.grpnameall.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtmodel
        '
        Me.txtmodel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtmodel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtmodel.Location = New System.Drawing.Point(246, 19)
        Me.txtmodel.Name = "txtmodel"
        Me.txtmodel.Size = New System.Drawing.Size(102, 26)
        Me.txtmodel.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(186, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 18)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Model :"
        '
        'txtcom
        '
        Me.txtcom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcom.Location = New System.Drawing.Point(67, 19)
        Me.txtcom.Name = "txtcom"
        Me.txtcom.Size = New System.Drawing.Size(113, 26)
        Me.txtcom.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(5, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 18)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Make  :"
        '
        'txtslno
        '
        Me.txtslno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtslno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtslno.Location = New System.Drawing.Point(454, 17)
        Me.txtslno.Name = "txtslno"
        Me.txtslno.Size = New System.Drawing.Size(100, 26)
        Me.txtslno.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(354, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Machine Slno :"
        '
        'txtcname
        '
        Me.txtcname.Location = New System.Drawing.Point(6, 20)
        Me.txtcname.Name = "txtcname"
        Me.txtcname.Size = New System.Drawing.Size(161, 26)
        Me.txtcname.TabIndex = 0
        '
        'dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bntselect1, Me.coplcustomer, Me.colplace, Me.colphone, Me.colComany, Me.colmodel, Me.colslno, Me.colwarrantyperiod, Me.colduedate, Me.colAddress, Me.colCustID, Me.colAmount, Me.colCSLNo, Me.colSpare, Me.colMachineID})
        Me.dgv.GridColor = System.Drawing.Color.Gray
        Me.dgv.Location = New System.Drawing.Point(1, 228)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(962, 208)
        Me.dgv.TabIndex = 13
        '
        'dtpdate
        '
        Me.dtpdate.Location = New System.Drawing.Point(15, 68)
        Me.dtpdate.Name = "dtpdate"
        Me.dtpdate.Size = New System.Drawing.Size(105, 26)
        Me.dtpdate.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(25, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 18)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "AMC Date "
        '
        'txtamount
        '
        Me.txtamount.Location = New System.Drawing.Point(249, 562)
        Me.txtamount.Name = "txtamount"
        Me.txtamount.Size = New System.Drawing.Size(139, 26)
        Me.txtamount.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(139, 565)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 18)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "AMC AMOUNT :"
        '
        'btnrenew
        '
        Me.btnrenew.Location = New System.Drawing.Point(547, 561)
        Me.btnrenew.Name = "btnrenew"
        Me.btnrenew.Size = New System.Drawing.Size(89, 27)
        Me.btnrenew.TabIndex = 2
        Me.btnrenew.Text = "&Submit"
        Me.btnrenew.UseVisualStyleBackColor = True
        '
        'txtmodelm
        '
        Me.txtmodelm.Location = New System.Drawing.Point(331, 21)
        Me.txtmodelm.Name = "txtmodelm"
        Me.txtmodelm.Size = New System.Drawing.Size(178, 26)
        Me.txtmodelm.TabIndex = 54
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(272, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 20)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Model :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 20)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Make :"
        '
        'txtcompanym
        '
        Me.txtcompanym.Location = New System.Drawing.Point(72, 21)
        Me.txtcompanym.Name = "txtcompanym"
        Me.txtcompanym.Size = New System.Drawing.Size(188, 26)
        Me.txtcompanym.TabIndex = 56
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblSlNo)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtslnom)
        Me.GroupBox1.Controls.Add(Me.txtcompanym)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtmodelm)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 443)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(794, 49)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Machine Details"
        '
        'lblSlNo
        '
        Me.lblSlNo.AutoSize = True
        Me.lblSlNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSlNo.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlNo.Location = New System.Drawing.Point(206, 0)
        Me.lblSlNo.Name = "lblSlNo"
        Me.lblSlNo.Size = New System.Drawing.Size(18, 20)
        Me.lblSlNo.TabIndex = 59
        Me.lblSlNo.Text = "0"
        Me.lblSlNo.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(513, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 20)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "MeSlno :"
        '
        'txtslnom
        '
        Me.txtslnom.Location = New System.Drawing.Point(582, 19)
        Me.txtslnom.Name = "txtslnom"
        Me.txtslnom.Size = New System.Drawing.Size(202, 26)
        Me.txtslnom.TabIndex = 58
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
        Me.GroupBox2.Location = New System.Drawing.Point(2, 495)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(944, 46)
        Me.GroupBox2.TabIndex = 59
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Customer Details"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(221, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 20)
        Me.Label14.TabIndex = 64
        Me.Label14.Text = "Address:"
        '
        'txtplace
        '
        Me.txtplace.Location = New System.Drawing.Point(518, 15)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.Size = New System.Drawing.Size(178, 26)
        Me.txtplace.TabIndex = 63
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(703, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 20)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Phone :"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(297, 15)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(164, 26)
        Me.txtAddress.TabIndex = 65
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(768, 14)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(161, 26)
        Me.txtphone.TabIndex = 60
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(465, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 20)
        Me.Label11.TabIndex = 62
        Me.Label11.Text = "Place :"
        '
        'txtcnamem
        '
        Me.txtcnamem.Location = New System.Drawing.Point(72, 18)
        Me.txtcnamem.Name = "txtcnamem"
        Me.txtcnamem.Size = New System.Drawing.Size(143, 26)
        Me.txtcnamem.TabIndex = 61
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 20)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Name :"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rb2)
        Me.GroupBox6.Controls.Add(Me.rb1)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 546)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(123, 50)
        Me.GroupBox6.TabIndex = 62
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "With Spare AMC"
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.BackColor = System.Drawing.Color.Transparent
        Me.rb2.Location = New System.Drawing.Point(61, 23)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(47, 22)
        Me.rb2.TabIndex = 63
        Me.rb2.TabStop = True
        Me.rb2.Text = "Yes"
        Me.rb2.UseVisualStyleBackColor = False
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.BackColor = System.Drawing.Color.Transparent
        Me.rb1.Location = New System.Drawing.Point(10, 23)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(44, 22)
        Me.rb1.TabIndex = 62
        Me.rb1.TabStop = True
        Me.rb1.Text = "No"
        Me.rb1.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 148)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(961, 76)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Search for Amc Customer"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(205, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 20)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = ">>"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 20)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = ">>"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.txtSsCustIDAmc)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.txtcom)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.txtmodel)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtslno)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Location = New System.Drawing.Point(233, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(720, 50)
        Me.GroupBox5.TabIndex = 61
        Me.GroupBox5.TabStop = False
        '
        'txtSsCustIDAmc
        '
        Me.txtSsCustIDAmc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSsCustIDAmc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSsCustIDAmc.Location = New System.Drawing.Point(628, 17)
        Me.txtSsCustIDAmc.Name = "txtSsCustIDAmc"
        Me.txtSsCustIDAmc.Size = New System.Drawing.Size(83, 26)
        Me.txtSsCustIDAmc.TabIndex = 18
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(560, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 18)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "CustID :"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.txtcname)
        Me.GroupBox4.Location = New System.Drawing.Point(31, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(172, 50)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(12, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 25)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "AMC Entry/Renewal"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn1.FillWeight = 0.1388516!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Customer code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 159
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle5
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
        'txtguaranty
        '
        Me.txtguaranty.Location = New System.Drawing.Point(881, 551)
        Me.txtguaranty.Name = "txtguaranty"
        Me.txtguaranty.Size = New System.Drawing.Size(25, 26)
        Me.txtguaranty.TabIndex = 65
        '
        'txtsaledate
        '
        Me.txtsaledate.Location = New System.Drawing.Point(907, 550)
        Me.txtsaledate.Name = "txtsaledate"
        Me.txtsaledate.Size = New System.Drawing.Size(39, 26)
        Me.txtsaledate.TabIndex = 66
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.rbold)
        Me.GroupBox7.Controls.Add(Me.Rbnew)
        Me.GroupBox7.Font = New System.Drawing.Font("Cambria", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Green
        Me.GroupBox7.Location = New System.Drawing.Point(278, 1)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(114, 42)
        Me.GroupBox7.TabIndex = 67
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Select Customer Type"
        Me.GroupBox7.Visible = False
        '
        'rbold
        '
        Me.rbold.AutoSize = True
        Me.rbold.Checked = True
        Me.rbold.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rbold.Location = New System.Drawing.Point(92, 21)
        Me.rbold.Name = "rbold"
        Me.rbold.Size = New System.Drawing.Size(49, 22)
        Me.rbold.TabIndex = 1
        Me.rbold.TabStop = True
        Me.rbold.Text = "Old"
        Me.rbold.UseVisualStyleBackColor = True
        Me.rbold.Visible = False
        '
        'Rbnew
        '
        Me.Rbnew.AutoSize = True
        Me.Rbnew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Rbnew.Location = New System.Drawing.Point(9, 21)
        Me.Rbnew.Name = "Rbnew"
        Me.Rbnew.Size = New System.Drawing.Size(55, 22)
        Me.Rbnew.TabIndex = 0
        Me.Rbnew.Text = "New"
        Me.Rbnew.UseVisualStyleBackColor = True
        Me.Rbnew.Visible = False
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(636, 561)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(89, 27)
        Me.btnprint.TabIndex = 68
        Me.btnprint.Text = "&Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(669, 1)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(217, 26)
        Me.txtfyear.TabIndex = 221
        Me.txtfyear.Visible = False
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.AnimationTime = 500
        Me.ExpandablePanel1.CanvasColor = System.Drawing.Color.Transparent
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ExpandablePanel1.Controls.Add(Me.GroupBox8)
        Me.ExpandablePanel1.Location = New System.Drawing.Point(140, 30)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(823, 112)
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
        Me.ExpandablePanel1.TabIndex = 222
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
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.grpbrandall)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.grpplaceall)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.grpnameall)
        Me.GroupBox8.Location = New System.Drawing.Point(7, 26)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(785, 79)
        Me.GroupBox8.TabIndex = 81
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Search By"
        '
        'grpbrandall
        '
        Me.grpbrandall.BackColor = System.Drawing.Color.Transparent
        Me.grpbrandall.Controls.Add(Me.txtCustIDAll)
        Me.grpbrandall.Controls.Add(Me.Label17)
        Me.grpbrandall.Controls.Add(Me.txtcbrandall)
        Me.grpbrandall.Controls.Add(Me.Label20)
        Me.grpbrandall.Controls.Add(Me.txtcmodelall)
        Me.grpbrandall.Controls.Add(Me.Label21)
        Me.grpbrandall.Controls.Add(Me.txtcmeslnoall)
        Me.grpbrandall.Controls.Add(Me.Label22)
        Me.grpbrandall.Location = New System.Drawing.Point(335, 5)
        Me.grpbrandall.Name = "grpbrandall"
        Me.grpbrandall.Size = New System.Drawing.Size(473, 68)
        Me.grpbrandall.TabIndex = 82
        Me.grpbrandall.TabStop = False
        '
        'txtCustIDAll
        '
        Me.txtCustIDAll.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCustIDAll.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCustIDAll.Location = New System.Drawing.Point(356, 35)
        Me.txtCustIDAll.Name = "txtCustIDAll"
        Me.txtCustIDAll.Size = New System.Drawing.Size(91, 26)
        Me.txtCustIDAll.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(358, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 18)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "CustID :"
        '
        'txtcbrandall
        '
        Me.txtcbrandall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcbrandall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcbrandall.Location = New System.Drawing.Point(11, 35)
        Me.txtcbrandall.Name = "txtcbrandall"
        Me.txtcbrandall.Size = New System.Drawing.Size(118, 26)
        Me.txtcbrandall.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(16, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 18)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Make :"
        '
        'txtcmodelall
        '
        Me.txtcmodelall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcmodelall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcmodelall.Location = New System.Drawing.Point(135, 35)
        Me.txtcmodelall.Name = "txtcmodelall"
        Me.txtcmodelall.Size = New System.Drawing.Size(110, 26)
        Me.txtcmodelall.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(132, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 18)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Model :"
        '
        'txtcmeslnoall
        '
        Me.txtcmeslnoall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcmeslnoall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcmeslnoall.Location = New System.Drawing.Point(251, 35)
        Me.txtcmeslnoall.Name = "txtcmeslnoall"
        Me.txtcmeslnoall.Size = New System.Drawing.Size(100, 26)
        Me.txtcmeslnoall.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(253, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(98, 18)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Machine Slno :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(153, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 20)
        Me.Label15.TabIndex = 72
        Me.Label15.Text = ">>"
        '
        'grpplaceall
        '
        Me.grpplaceall.BackColor = System.Drawing.Color.Transparent
        Me.grpplaceall.Controls.Add(Me.txtcplaceall)
        Me.grpplaceall.Location = New System.Drawing.Point(180, 16)
        Me.grpplaceall.Name = "grpplaceall"
        Me.grpplaceall.Size = New System.Drawing.Size(123, 57)
        Me.grpplaceall.TabIndex = 71
        Me.grpplaceall.TabStop = False
        Me.grpplaceall.Text = "Place"
        '
        'txtcplaceall
        '
        Me.txtcplaceall.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcplaceall.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcplaceall.Location = New System.Drawing.Point(6, 22)
        Me.txtcplaceall.Name = "txtcplaceall"
        Me.txtcplaceall.Size = New System.Drawing.Size(111, 26)
        Me.txtcplaceall.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 20)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = ">>"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(308, 39)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 20)
        Me.Label19.TabIndex = 69
        Me.Label19.Text = ">>"
        '
        'grpnameall
        '
        Me.grpnameall.BackColor = System.Drawing.Color.Transparent
        Me.grpnameall.Controls.Add(Me.txtcnameall)
        Me.grpnameall.Location = New System.Drawing.Point(31, 16)
        Me.grpnameall.Name = "grpnameall"
        Me.grpnameall.Size = New System.Drawing.Size(118, 57)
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
        Me.txtcnameall.Size = New System.Drawing.Size(106, 26)
        Me.txtcnameall.TabIndex = 0
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(725, 561)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(89, 27)
        Me.btnRemove.TabIndex = 223
        Me.btnRemove.Text = "R&emove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'txtmodAmcAmt
        '
        Me.txtmodAmcAmt.Location = New System.Drawing.Point(419, 367)
        Me.txtmodAmcAmt.Name = "txtmodAmcAmt"
        Me.txtmodAmcAmt.Size = New System.Drawing.Size(100, 26)
        Me.txtmodAmcAmt.TabIndex = 224
        Me.txtmodAmcAmt.Visible = False
        '
        'btnAddnew
        '
        Me.btnAddnew.Location = New System.Drawing.Point(798, 459)
        Me.btnAddnew.Name = "btnAddnew"
        Me.btnAddnew.Size = New System.Drawing.Size(133, 28)
        Me.btnAddnew.TabIndex = 225
        Me.btnAddnew.Text = "Add new machine"
        Me.btnAddnew.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(391, 564)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 18)
        Me.Label23.TabIndex = 227
        Me.Label23.Text = "CustID :"
        Me.Label23.Visible = False
        '
        'txtSCustID
        '
        Me.txtSCustID.Location = New System.Drawing.Point(453, 562)
        Me.txtSCustID.Name = "txtSCustID"
        Me.txtSCustID.Size = New System.Drawing.Size(87, 26)
        Me.txtSCustID.TabIndex = 226
        Me.txtSCustID.Visible = False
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
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.coplcustomer.DefaultCellStyle = DataGridViewCellStyle3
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
        Me.colplace.Width = 150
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
        Me.colComany.Width = 160
        '
        'colmodel
        '
        Me.colmodel.FillWeight = 66.482!
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        Me.colmodel.Width = 160
        '
        'colslno
        '
        Me.colslno.FillWeight = 523.8578!
        Me.colslno.HeaderText = "MeSlno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 160
        '
        'colwarrantyperiod
        '
        Me.colwarrantyperiod.HeaderText = "Amc Status"
        Me.colwarrantyperiod.Name = "colwarrantyperiod"
        Me.colwarrantyperiod.ReadOnly = True
        '
        'colduedate
        '
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colduedate.DefaultCellStyle = DataGridViewCellStyle4
        Me.colduedate.HeaderText = "DueDate"
        Me.colduedate.Name = "colduedate"
        Me.colduedate.ReadOnly = True
        Me.colduedate.Width = 130
        '
        'colAddress
        '
        Me.colAddress.HeaderText = "Address"
        Me.colAddress.Name = "colAddress"
        Me.colAddress.ReadOnly = True
        '
        'colCustID
        '
        Me.colCustID.HeaderText = "CustID"
        Me.colCustID.Name = "colCustID"
        Me.colCustID.ReadOnly = True
        '
        'colAmount
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle2
        Me.colAmount.HeaderText = "AMC Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.ReadOnly = True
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
        Me.colSpare.Width = 120
        '
        'colMachineID
        '
        Me.colMachineID.HeaderText = "MachineID"
        Me.colMachineID.Name = "colMachineID"
        Me.colMachineID.ReadOnly = True
        '
        'lblMachineID
        '
        Me.lblMachineID.AutoSize = True
        Me.lblMachineID.BackColor = System.Drawing.Color.Transparent
        Me.lblMachineID.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachineID.Location = New System.Drawing.Point(814, 546)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(61, 20)
        Me.lblMachineID.TabIndex = 66
        Me.lblMachineID.Text = "Phone :"
        '
        'amccreationOld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(969, 601)
        Me.Controls.Add(Me.lblMachineID)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtSCustID)
        Me.Controls.Add(Me.btnAddnew)
        Me.Controls.Add(Me.txtmodAmcAmt)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.ExpandablePanel1)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.txtsaledate)
        Me.Controls.Add(Me.txtguaranty)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnrenew)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtamount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpdate)
        Me.Controls.Add(Me.dgv)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "amccreationOld"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "::: ::: ::: ::: ::: :::"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.grpbrandall.ResumeLayout(False)
        Me.grpbrandall.PerformLayout()
        Me.grpplaceall.ResumeLayout(False)
        Me.grpplaceall.PerformLayout()
        Me.grpnameall.ResumeLayout(False)
        Me.grpnameall.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
