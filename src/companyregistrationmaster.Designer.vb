Partial Class companyregistrationmaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(companyregistrationmaster))
        Me.txtemail = New System.Windows.Forms.TextBox
        Me.txttin = New System.Windows.Forms.TextBox
        Me.txtmobile = New System.Windows.Forms.TextBox
        Me.txtphone = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtcst = New System.Windows.Forms.TextBox
        Me.txtcompany = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtaddress = New System.Windows.Forms.RichTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtscode = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtGsd_no = New System.Windows.Forms.TextBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.opt2 = New System.Windows.Forms.RadioButton
        Me.opt1 = New System.Windows.Forms.RadioButton
        Me.btnModifyDb3 = New System.Windows.Forms.Button
        Me.btnbrows = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtdbpath = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.bntclear = New System.Windows.Forms.Button
        Me.bntsubmit = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pb = New System.Windows.Forms.ProgressBar
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cboDistributer = New System.Windows.Forms.ComboBox
        Me.lblType = New System.Windows.Forms.Label
        Me.cboExicutive = New System.Windows.Forms.ComboBox
        Me.lblSaleExicutive = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbOther = New System.Windows.Forms.RadioButton
        Me.rbSales = New System.Windows.Forms.RadioButton
        Me.rdAdvt = New System.Windows.Forms.RadioButton
        Me.rbInternet = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnnext = New System.Windows.Forms.Button
        Me.bntsearch = New System.Windows.Forms.Button
        Me.bntmodify = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtemail
        '
        Me.txtemail.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtemail.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtemail.Location = New System.Drawing.Point(69, 186)
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(278, 26)
        Me.txtemail.TabIndex = 4
        '
        'txttin
        '
        Me.txttin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txttin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txttin.Location = New System.Drawing.Point(429, 19)
        Me.txttin.Name = "txttin"
        Me.txttin.Size = New System.Drawing.Size(104, 26)
        Me.txttin.TabIndex = 5
        '
        'txtmobile
        '
        Me.txtmobile.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtmobile.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtmobile.Location = New System.Drawing.Point(69, 154)
        Me.txtmobile.Name = "txtmobile"
        Me.txtmobile.Size = New System.Drawing.Size(278, 26)
        Me.txtmobile.TabIndex = 3
        '
        'txtphone
        '
        Me.txtphone.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtphone.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtphone.Location = New System.Drawing.Point(69, 122)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(278, 26)
        Me.txtphone.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(395, 53)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 18)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Cst :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(393, 22)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 18)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Tin :"
        '
        'txtcst
        '
        Me.txtcst.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcst.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcst.Location = New System.Drawing.Point(429, 50)
        Me.txtcst.Name = "txtcst"
        Me.txtcst.Size = New System.Drawing.Size(278, 26)
        Me.txtcst.TabIndex = 6
        '
        'txtcompany
        '
        Me.txtcompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcompany.Location = New System.Drawing.Point(70, 17)
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(278, 26)
        Me.txtcompany.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(1, 20)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 18)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Company :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(2, 71)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Address :"
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(69, 49)
        Me.txtaddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(278, 67)
        Me.txtaddress.TabIndex = 1
        Me.txtaddress.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(10, 124)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Phone :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(5, 186)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "E-mail :"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtscode)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtGsd_no)
        Me.GroupBox1.Controls.Add(Me.txtState)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.opt2)
        Me.GroupBox1.Controls.Add(Me.opt1)
        Me.GroupBox1.Controls.Add(Me.btnModifyDb3)
        Me.GroupBox1.Controls.Add(Me.btnbrows)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtdbpath)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtcompany)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtcst)
        Me.GroupBox1.Controls.Add(Me.txtemail)
        Me.GroupBox1.Controls.Add(Me.txttin)
        Me.GroupBox1.Controls.Add(Me.txtmobile)
        Me.GroupBox1.Controls.Add(Me.txtphone)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.bntclear)
        Me.GroupBox1.Controls.Add(Me.bntsubmit)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtaddress)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 103)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(746, 220)
        Me.GroupBox1.TabIndex = 143
        Me.GroupBox1.TabStop = False
        '
        'txtscode
        '
        Me.txtscode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtscode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtscode.Location = New System.Drawing.Point(606, 82)
        Me.txtscode.Name = "txtscode"
        Me.txtscode.Size = New System.Drawing.Size(100, 26)
        Me.txtscode.TabIndex = 160
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(555, 88)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 18)
        Me.Label16.TabIndex = 161
        Me.Label16.Text = "S  Code :"
        '
        'txtGsd_no
        '
        Me.txtGsd_no.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtGsd_no.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtGsd_no.Location = New System.Drawing.Point(606, 19)
        Me.txtGsd_no.Name = "txtGsd_no"
        Me.txtGsd_no.Size = New System.Drawing.Size(100, 26)
        Me.txtGsd_no.TabIndex = 152
        '
        'txtState
        '
        Me.txtState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtState.Location = New System.Drawing.Point(428, 82)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(127, 26)
        Me.txtState.TabIndex = 158
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(540, 23)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 18)
        Me.Label14.TabIndex = 153
        Me.Label14.Text = "GST No :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(382, 85)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 18)
        Me.Label15.TabIndex = 159
        Me.Label15.Text = "State :"
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.Location = New System.Drawing.Point(601, 154)
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(106, 22)
        Me.opt2.TabIndex = 149
        Me.opt2.TabStop = True
        Me.opt2.Text = "Service Pack"
        Me.opt2.UseVisualStyleBackColor = True
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.Location = New System.Drawing.Point(514, 154)
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(84, 22)
        Me.opt1.TabIndex = 148
        Me.opt1.TabStop = True
        Me.opt1.Text = "Full Pack"
        Me.opt1.UseVisualStyleBackColor = True
        '
        'btnModifyDb3
        '
        Me.btnModifyDb3.BackgroundImage = CType(resources.GetObject("btnModifyDb3.BackgroundImage"), System.Drawing.Image)
        Me.btnModifyDb3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModifyDb3.Location = New System.Drawing.Point(635, 182)
        Me.btnModifyDb3.Name = "btnModifyDb3"
        Me.btnModifyDb3.Size = New System.Drawing.Size(76, 27)
        Me.btnModifyDb3.TabIndex = 146
        Me.btnModifyDb3.Text = "Modify"
        Me.btnModifyDb3.UseVisualStyleBackColor = True
        '
        'btnbrows
        '
        Me.btnbrows.BackColor = System.Drawing.Color.Transparent
        Me.btnbrows.BackgroundImage = CType(resources.GetObject("btnbrows.BackgroundImage"), System.Drawing.Image)
        Me.btnbrows.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnbrows.Location = New System.Drawing.Point(711, 115)
        Me.btnbrows.Name = "btnbrows"
        Me.btnbrows.Size = New System.Drawing.Size(25, 26)
        Me.btnbrows.TabIndex = 145
        Me.btnbrows.Text = "..."
        Me.btnbrows.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(379, 153)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(127, 18)
        Me.Label10.TabIndex = 147
        Me.Label10.Text = "Software Package :"
        '
        'txtdbpath
        '
        Me.txtdbpath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtdbpath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtdbpath.Location = New System.Drawing.Point(428, 115)
        Me.txtdbpath.Name = "txtdbpath"
        Me.txtdbpath.Size = New System.Drawing.Size(278, 26)
        Me.txtdbpath.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(360, 116)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 18)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Db Path :"
        '
        'bntclear
        '
        Me.bntclear.BackgroundImage = CType(resources.GetObject("bntclear.BackgroundImage"), System.Drawing.Image)
        Me.bntclear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntclear.Location = New System.Drawing.Point(558, 182)
        Me.bntclear.Name = "bntclear"
        Me.bntclear.Size = New System.Drawing.Size(76, 27)
        Me.bntclear.TabIndex = 10
        Me.bntclear.Text = "Reset"
        Me.bntclear.UseVisualStyleBackColor = True
        '
        'bntsubmit
        '
        Me.bntsubmit.BackgroundImage = CType(resources.GetObject("bntsubmit.BackgroundImage"), System.Drawing.Image)
        Me.bntsubmit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntsubmit.Location = New System.Drawing.Point(480, 182)
        Me.bntsubmit.Name = "bntsubmit"
        Me.bntsubmit.Size = New System.Drawing.Size(76, 27)
        Me.bntsubmit.TabIndex = 7
        Me.bntsubmit.Text = "Submit"
        Me.bntsubmit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(5, 154)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Mobile :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(2, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(182, 25)
        Me.Label8.TabIndex = 144
        Me.Label8.Text = "Online Regsitration"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(9, 363)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(55, 20)
        Me.lblStatus.TabIndex = 146
        Me.lblStatus.Text = "Status"
        '
        'pb
        '
        Me.pb.ForeColor = System.Drawing.Color.LawnGreen
        Me.pb.Location = New System.Drawing.Point(3, 329)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(740, 23)
        Me.pb.TabIndex = 145
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Terms And Conditions"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 195
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "colslno"
        Me.DataGridViewTextBoxColumn1.HeaderText = "SlNo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 195
        '
        'cboDistributer
        '
        Me.cboDistributer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDistributer.FormattingEnabled = True
        Me.cboDistributer.Location = New System.Drawing.Point(116, 78)
        Me.cboDistributer.Name = "cboDistributer"
        Me.cboDistributer.Size = New System.Drawing.Size(247, 26)
        Me.cboDistributer.TabIndex = 152
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(2, 80)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(108, 18)
        Me.lblType.TabIndex = 155
        Me.lblType.Text = "Distributer type"
        '
        'cboExicutive
        '
        Me.cboExicutive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExicutive.FormattingEnabled = True
        Me.cboExicutive.Location = New System.Drawing.Point(479, 80)
        Me.cboExicutive.Name = "cboExicutive"
        Me.cboExicutive.Size = New System.Drawing.Size(226, 26)
        Me.cboExicutive.TabIndex = 153
        '
        'lblSaleExicutive
        '
        Me.lblSaleExicutive.AutoSize = True
        Me.lblSaleExicutive.Location = New System.Drawing.Point(369, 83)
        Me.lblSaleExicutive.Name = "lblSaleExicutive"
        Me.lblSaleExicutive.Size = New System.Drawing.Size(104, 18)
        Me.lblSaleExicutive.TabIndex = 154
        Me.lblSaleExicutive.Text = "Sales Executive"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbOther)
        Me.GroupBox2.Controls.Add(Me.rbSales)
        Me.GroupBox2.Controls.Add(Me.rdAdvt)
        Me.GroupBox2.Controls.Add(Me.rbInternet)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 31)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(746, 40)
        Me.GroupBox2.TabIndex = 156
        Me.GroupBox2.TabStop = False
        '
        'rbOther
        '
        Me.rbOther.AutoSize = True
        Me.rbOther.Checked = True
        Me.rbOther.Location = New System.Drawing.Point(681, 12)
        Me.rbOther.Name = "rbOther"
        Me.rbOther.Size = New System.Drawing.Size(62, 22)
        Me.rbOther.TabIndex = 157
        Me.rbOther.TabStop = True
        Me.rbOther.Text = "Other"
        Me.rbOther.UseVisualStyleBackColor = True
        '
        'rbSales
        '
        Me.rbSales.AutoSize = True
        Me.rbSales.Location = New System.Drawing.Point(322, 12)
        Me.rbSales.Name = "rbSales"
        Me.rbSales.Size = New System.Drawing.Size(162, 22)
        Me.rbSales.TabIndex = 156
        Me.rbSales.Text = "From  Sales Executive"
        Me.rbSales.UseVisualStyleBackColor = True
        '
        'rdAdvt
        '
        Me.rdAdvt.AutoSize = True
        Me.rdAdvt.Location = New System.Drawing.Point(561, 12)
        Me.rdAdvt.Name = "rdAdvt"
        Me.rdAdvt.Size = New System.Drawing.Size(118, 22)
        Me.rdAdvt.TabIndex = 155
        Me.rdAdvt.Text = "Advertisement"
        Me.rdAdvt.UseVisualStyleBackColor = True
        '
        'rbInternet
        '
        Me.rbInternet.AutoSize = True
        Me.rbInternet.Location = New System.Drawing.Point(484, 12)
        Me.rbInternet.Name = "rbInternet"
        Me.rbInternet.Size = New System.Drawing.Size(77, 22)
        Me.rbInternet.TabIndex = 154
        Me.rbInternet.Text = "Internet"
        Me.rbInternet.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(321, 18)
        Me.Label13.TabIndex = 153
        Me.Label13.Text = "How You Get the information about this Software?"
        '
        'btnnext
        '
        Me.btnnext.BackgroundImage = CType(resources.GetObject("btnnext.BackgroundImage"), System.Drawing.Image)
        Me.btnnext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnext.Enabled = False
        Me.btnnext.Location = New System.Drawing.Point(669, 363)
        Me.btnnext.Name = "btnnext"
        Me.btnnext.Size = New System.Drawing.Size(76, 27)
        Me.btnnext.TabIndex = 157
        Me.btnnext.Text = "Next>>"
        Me.btnnext.UseVisualStyleBackColor = True
        '
        'bntsearch
        '
        Me.bntsearch.BackgroundImage = CType(resources.GetObject("bntsearch.BackgroundImage"), System.Drawing.Image)
        Me.bntsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntsearch.Location = New System.Drawing.Point(607, 363)
        Me.bntsearch.Name = "bntsearch"
        Me.bntsearch.Size = New System.Drawing.Size(62, 27)
        Me.bntsearch.TabIndex = 9
        Me.bntsearch.Text = "search"
        Me.bntsearch.UseVisualStyleBackColor = True
        Me.bntsearch.Visible = False
        '
        'bntmodify
        '
        Me.bntmodify.BackgroundImage = CType(resources.GetObject("bntmodify.BackgroundImage"), System.Drawing.Image)
        Me.bntmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntmodify.Location = New System.Drawing.Point(545, 363)
        Me.bntmodify.Name = "bntmodify"
        Me.bntmodify.Size = New System.Drawing.Size(62, 27)
        Me.bntmodify.TabIndex = 8
        Me.bntmodify.Text = "Modify"
        Me.bntmodify.UseVisualStyleBackColor = True
        Me.bntmodify.Visible = False
        '
        'companyregistrationmaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(753, 406)
        Me.Controls.Add(Me.btnnext)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cboDistributer)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cboExicutive)
        Me.Controls.Add(Me.lblSaleExicutive)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bntsearch)
        Me.Controls.Add(Me.bntmodify)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "companyregistrationmaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ":: :: :: :: COMPANY REGISTRATION ::  :: :: ::"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
