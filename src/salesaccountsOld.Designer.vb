Partial Class salesaccountsOld
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnrefresh = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label22 = New System.Windows.Forms.Label
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtBAmt = New System.Windows.Forms.TextBox
        Me.lblno = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Btnprnt = New System.Windows.Forms.Button
        Me.txtbank = New System.Windows.Forms.ComboBox
        Me.txtcamt = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtaccno = New System.Windows.Forms.ComboBox
        Me.dtpcdate = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtbranch = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnmodify = New System.Windows.Forms.Button
        Me.txtcno = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPAmt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnPay = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtGtotal = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtcashbal = New System.Windows.Forms.TextBox
        Me.Superstockist = New System.Windows.Forms.Label
        Me.cbosuper = New System.Windows.Forms.TextBox
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.colselect = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colmodify = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colpno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colpaydate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colbillamt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colmode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colbank = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.chdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBranch = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAccno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCheckstate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNaration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtRctAmt = New System.Windows.Forms.TextBox
        Me.lblRctAmt = New System.Windows.Forms.Label
        Me.txtoeid = New System.Windows.Forms.TextBox
        Me.txtmodchno = New System.Windows.Forms.TextBox
        Me.txtmodchamt = New System.Windows.Forms.TextBox
        Me.txtmodacno = New System.Windows.Forms.TextBox
        Me.txtcheque = New System.Windows.Forms.TextBox
        Me.txtmodpamt = New System.Windows.Forms.TextBox
        Me.txtpaidamt = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txttotalamt = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBalance = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblPNo = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpPaydate = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtfyear = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblid = New System.Windows.Forms.Label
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
        Me.txtcbal = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNarration = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn9.HeaderText = "CashPayment"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 78
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle17.Format = "d"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn8.HeaderText = "Pay Date"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 79
        '
        'btnrefresh
        '
        Me.btnrefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrefresh.Location = New System.Drawing.Point(373, 142)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(74, 27)
        Me.btnrefresh.TabIndex = 116
        Me.btnrefresh.Text = "Refresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn10.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 79
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(15, -3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(116, 19)
        Me.Label22.TabIndex = 109
        Me.Label22.Text = "Cheque Details "
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn11.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle20.Format = "d"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn2.HeaderText = "Pay Date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.ToolTipText = "PurchaseDate"
        Me.DataGridViewTextBoxColumn2.Width = 166
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle21.Format = "C1"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn3.HeaderText = "Payment"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 167
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle22.Format = "d"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn1.HeaderText = "Distributer"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 167
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn6.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.ToolTipText = "ChequeNo"
        Me.DataGridViewTextBoxColumn6.Width = 131
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn7.HeaderText = "ChequeAmount"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.ToolTipText = "ChequeAmount"
        Me.DataGridViewTextBoxColumn7.Width = 79
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle4.Format = "C1"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 166
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn5.HeaderText = "Payment"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 131
        '
        'txtBAmt
        '
        Me.txtBAmt.Location = New System.Drawing.Point(456, 109)
        Me.txtBAmt.Name = "txtBAmt"
        Me.txtBAmt.ReadOnly = True
        Me.txtBAmt.Size = New System.Drawing.Size(158, 26)
        Me.txtBAmt.TabIndex = 115
        '
        'lblno
        '
        Me.lblno.AutoSize = True
        Me.lblno.BackColor = System.Drawing.Color.Transparent
        Me.lblno.Location = New System.Drawing.Point(150, 7)
        Me.lblno.Name = "lblno"
        Me.lblno.Size = New System.Drawing.Size(29, 19)
        Me.lblno.TabIndex = 132
        Me.lblno.Text = "No"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Btnprnt)
        Me.GroupBox3.Controls.Add(Me.txtbank)
        Me.GroupBox3.Controls.Add(Me.txtcamt)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtaccno)
        Me.GroupBox3.Controls.Add(Me.dtpcdate)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtbranch)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.btnmodify)
        Me.GroupBox3.Controls.Add(Me.btnrefresh)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtBAmt)
        Me.GroupBox3.Controls.Add(Me.txtcno)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtPAmt)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.btnPay)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtGtotal)
        Me.GroupBox3.Location = New System.Drawing.Point(215, 400)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(622, 176)
        Me.GroupBox3.TabIndex = 135
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "                                                           Payment D" & _
            "etails"
        '
        'Btnprnt
        '
        Me.Btnprnt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btnprnt.Location = New System.Drawing.Point(521, 142)
        Me.Btnprnt.Name = "Btnprnt"
        Me.Btnprnt.Size = New System.Drawing.Size(74, 27)
        Me.Btnprnt.TabIndex = 218
        Me.Btnprnt.Text = "Print"
        Me.Btnprnt.UseVisualStyleBackColor = True
        '
        'txtbank
        '
        Me.txtbank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtbank.FormattingEnabled = True
        Me.txtbank.Location = New System.Drawing.Point(109, 26)
        Me.txtbank.Name = "txtbank"
        Me.txtbank.Size = New System.Drawing.Size(158, 27)
        Me.txtbank.TabIndex = 217
        '
        'txtcamt
        '
        Me.txtcamt.Location = New System.Drawing.Point(456, 51)
        Me.txtcamt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcamt.Name = "txtcamt"
        Me.txtcamt.Size = New System.Drawing.Size(158, 26)
        Me.txtcamt.TabIndex = 213
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(369, 56)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(84, 19)
        Me.Label23.TabIndex = 214
        Me.Label23.Text = "Bank Amt :"
        '
        'txtaccno
        '
        Me.txtaccno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtaccno.FormattingEnabled = True
        Me.txtaccno.Location = New System.Drawing.Point(109, 85)
        Me.txtaccno.Name = "txtaccno"
        Me.txtaccno.Size = New System.Drawing.Size(158, 27)
        Me.txtaccno.TabIndex = 172
        '
        'dtpcdate
        '
        Me.dtpcdate.Location = New System.Drawing.Point(110, 144)
        Me.dtpcdate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpcdate.Name = "dtpcdate"
        Me.dtpcdate.Size = New System.Drawing.Size(125, 26)
        Me.dtpcdate.TabIndex = 165
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(0, 147)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 19)
        Me.Label13.TabIndex = 166
        Me.Label13.Text = "Cheque Date :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(10, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 19)
        Me.Label15.TabIndex = 171
        Me.Label15.Text = "Account No. :"
        '
        'txtbranch
        '
        Me.txtbranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtbranch.FormattingEnabled = True
        Me.txtbranch.Location = New System.Drawing.Point(109, 56)
        Me.txtbranch.Name = "txtbranch"
        Me.txtbranch.Size = New System.Drawing.Size(158, 27)
        Me.txtbranch.TabIndex = 170
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(43, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 19)
        Me.Label9.TabIndex = 169
        Me.Label9.Text = "Branch :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(10, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 19)
        Me.Label10.TabIndex = 167
        Me.Label10.Text = "Bank  Name :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(11, 119)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 19)
        Me.Label17.TabIndex = 164
        Me.Label17.Text = "Cheque No. :"
        '
        'btnmodify
        '
        Me.btnmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodify.Location = New System.Drawing.Point(447, 142)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(74, 27)
        Me.btnmodify.TabIndex = 119
        Me.btnmodify.Text = "Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'txtcno
        '
        Me.txtcno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcno.Location = New System.Drawing.Point(109, 115)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.Size = New System.Drawing.Size(158, 26)
        Me.txtcno.TabIndex = 98
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(381, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 19)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Balance :"
        '
        'txtPAmt
        '
        Me.txtPAmt.Location = New System.Drawing.Point(456, 80)
        Me.txtPAmt.Name = "txtPAmt"
        Me.txtPAmt.Size = New System.Drawing.Size(158, 26)
        Me.txtPAmt.TabIndex = 113
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(349, 83)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 19)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Paid amount :"
        '
        'btnPay
        '
        Me.btnPay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPay.Location = New System.Drawing.Point(306, 142)
        Me.btnPay.Name = "btnPay"
        Me.btnPay.Size = New System.Drawing.Size(67, 27)
        Me.btnPay.TabIndex = 32
        Me.btnPay.Text = "Pay"
        Me.btnPay.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(402, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 19)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Total :"
        '
        'txtGtotal
        '
        Me.txtGtotal.Location = New System.Drawing.Point(456, 22)
        Me.txtGtotal.Name = "txtGtotal"
        Me.txtGtotal.ReadOnly = True
        Me.txtGtotal.Size = New System.Drawing.Size(158, 26)
        Me.txtGtotal.TabIndex = 107
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(-5, 526)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 19)
        Me.Label20.TabIndex = 216
        Me.Label20.Text = "Cash Balc :"
        Me.Label20.Visible = False
        '
        'txtcashbal
        '
        Me.txtcashbal.Enabled = False
        Me.txtcashbal.Location = New System.Drawing.Point(78, 523)
        Me.txtcashbal.Name = "txtcashbal"
        Me.txtcashbal.Size = New System.Drawing.Size(134, 26)
        Me.txtcashbal.TabIndex = 215
        Me.txtcashbal.Visible = False
        '
        'Superstockist
        '
        Me.Superstockist.AutoSize = True
        Me.Superstockist.BackColor = System.Drawing.Color.Transparent
        Me.Superstockist.Location = New System.Drawing.Point(7, 23)
        Me.Superstockist.Name = "Superstockist"
        Me.Superstockist.Size = New System.Drawing.Size(84, 19)
        Me.Superstockist.TabIndex = 23
        Me.Superstockist.Text = "Customer :"
        '
        'cbosuper
        '
        Me.cbosuper.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbosuper.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbosuper.Location = New System.Drawing.Point(94, 21)
        Me.cbosuper.Name = "cbosuper"
        Me.cbosuper.Size = New System.Drawing.Size(269, 26)
        Me.cbosuper.TabIndex = 116
        '
        'dgv
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colselect, Me.colmodify, Me.colpno, Me.colpaydate, Me.colbillamt, Me.colmode, Me.colbank, Me.colCno, Me.DataGridViewTextBoxColumn12, Me.chdate, Me.DataGridViewTextBoxColumn14, Me.colslno, Me.colSid, Me.colBranch, Me.colAccno, Me.colCheckstate, Me.colNaration})
        Me.dgv.Location = New System.Drawing.Point(1, 27)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(915, 220)
        Me.dgv.TabIndex = 43
        '
        'colselect
        '
        Me.colselect.HeaderText = ""
        Me.colselect.Name = "colselect"
        Me.colselect.ReadOnly = True
        Me.colselect.Text = "Select"
        Me.colselect.UseColumnTextForButtonValue = True
        '
        'colmodify
        '
        Me.colmodify.HeaderText = ""
        Me.colmodify.Name = "colmodify"
        Me.colmodify.ReadOnly = True
        Me.colmodify.Text = "Modify"
        Me.colmodify.UseColumnTextForButtonValue = True
        '
        'colpno
        '
        Me.colpno.HeaderText = "VoucherNo"
        Me.colpno.Name = "colpno"
        Me.colpno.ReadOnly = True
        Me.colpno.Width = 90
        '
        'colpaydate
        '
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colpaydate.DefaultCellStyle = DataGridViewCellStyle7
        Me.colpaydate.HeaderText = "Pay Date"
        Me.colpaydate.Name = "colpaydate"
        Me.colpaydate.ReadOnly = True
        Me.colpaydate.Width = 120
        '
        'colbillamt
        '
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.colbillamt.DefaultCellStyle = DataGridViewCellStyle8
        Me.colbillamt.HeaderText = "Total"
        Me.colbillamt.Name = "colbillamt"
        Me.colbillamt.ReadOnly = True
        Me.colbillamt.Width = 130
        '
        'colmode
        '
        Me.colmode.HeaderText = "Mode"
        Me.colmode.Name = "colmode"
        Me.colmode.ReadOnly = True
        Me.colmode.Width = 120
        '
        'colbank
        '
        Me.colbank.HeaderText = "Bank"
        Me.colbank.Name = "colbank"
        Me.colbank.ReadOnly = True
        Me.colbank.Width = 150
        '
        'colCno
        '
        Me.colCno.HeaderText = "CheNo"
        Me.colCno.Name = "colCno"
        Me.colCno.ReadOnly = True
        Me.colCno.ToolTipText = "ChequeNo"
        Me.colCno.Width = 150
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn12.HeaderText = "CheAmt"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.ToolTipText = "ChequeAmount"
        Me.DataGridViewTextBoxColumn12.Width = 125
        '
        'chdate
        '
        Me.chdate.HeaderText = "CheDate"
        Me.chdate.Name = "chdate"
        Me.chdate.ReadOnly = True
        Me.chdate.Width = 120
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn14.HeaderText = "Paid"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 125
        '
        'colslno
        '
        Me.colslno.HeaderText = "Slno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        '
        'colSid
        '
        Me.colSid.HeaderText = "Sid"
        Me.colSid.Name = "colSid"
        Me.colSid.ReadOnly = True
        '
        'colBranch
        '
        Me.colBranch.HeaderText = "Branch"
        Me.colBranch.Name = "colBranch"
        Me.colBranch.ReadOnly = True
        '
        'colAccno
        '
        Me.colAccno.HeaderText = "Account Number"
        Me.colAccno.Name = "colAccno"
        Me.colAccno.ReadOnly = True
        '
        'colCheckstate
        '
        Me.colCheckstate.HeaderText = "Checkstate"
        Me.colCheckstate.Name = "colCheckstate"
        Me.colCheckstate.ReadOnly = True
        '
        'colNaration
        '
        Me.colNaration.HeaderText = "Naration"
        Me.colNaration.Name = "colNaration"
        Me.colNaration.ReadOnly = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox2.Controls.Add(Me.txtRctAmt)
        Me.GroupBox2.Controls.Add(Me.lblRctAmt)
        Me.GroupBox2.Controls.Add(Me.txtoeid)
        Me.GroupBox2.Controls.Add(Me.txtmodchno)
        Me.GroupBox2.Controls.Add(Me.txtmodchamt)
        Me.GroupBox2.Controls.Add(Me.txtmodacno)
        Me.GroupBox2.Controls.Add(Me.txtcheque)
        Me.GroupBox2.Controls.Add(Me.txtmodpamt)
        Me.GroupBox2.Controls.Add(Me.dgv)
        Me.GroupBox2.Controls.Add(Me.txtpaidamt)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txttotalamt)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtBalance)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(926, 282)
        Me.GroupBox2.TabIndex = 130
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "   Present Account  Details"
        '
        'txtRctAmt
        '
        Me.txtRctAmt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRctAmt.Location = New System.Drawing.Point(797, 245)
        Me.txtRctAmt.Name = "txtRctAmt"
        Me.txtRctAmt.ReadOnly = True
        Me.txtRctAmt.Size = New System.Drawing.Size(118, 26)
        Me.txtRctAmt.TabIndex = 226
        Me.txtRctAmt.Visible = False
        '
        'lblRctAmt
        '
        Me.lblRctAmt.AutoSize = True
        Me.lblRctAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblRctAmt.Location = New System.Drawing.Point(697, 250)
        Me.lblRctAmt.Name = "lblRctAmt"
        Me.lblRctAmt.Size = New System.Drawing.Size(103, 19)
        Me.lblRctAmt.TabIndex = 225
        Me.lblRctAmt.Text = "Payment Bal :"
        Me.lblRctAmt.Visible = False
        '
        'txtoeid
        '
        Me.txtoeid.Location = New System.Drawing.Point(316, 185)
        Me.txtoeid.Name = "txtoeid"
        Me.txtoeid.Size = New System.Drawing.Size(64, 26)
        Me.txtoeid.TabIndex = 224
        Me.txtoeid.Visible = False
        '
        'txtmodchno
        '
        Me.txtmodchno.Location = New System.Drawing.Point(620, 185)
        Me.txtmodchno.Name = "txtmodchno"
        Me.txtmodchno.Size = New System.Drawing.Size(71, 26)
        Me.txtmodchno.TabIndex = 223
        Me.txtmodchno.Visible = False
        '
        'txtmodchamt
        '
        Me.txtmodchamt.Location = New System.Drawing.Point(540, 186)
        Me.txtmodchamt.Name = "txtmodchamt"
        Me.txtmodchamt.Size = New System.Drawing.Size(71, 26)
        Me.txtmodchamt.TabIndex = 222
        Me.txtmodchamt.Visible = False
        '
        'txtmodacno
        '
        Me.txtmodacno.Location = New System.Drawing.Point(463, 187)
        Me.txtmodacno.Name = "txtmodacno"
        Me.txtmodacno.Size = New System.Drawing.Size(71, 26)
        Me.txtmodacno.TabIndex = 221
        Me.txtmodacno.Visible = False
        '
        'txtcheque
        '
        Me.txtcheque.Location = New System.Drawing.Point(229, 186)
        Me.txtcheque.Name = "txtcheque"
        Me.txtcheque.Size = New System.Drawing.Size(86, 26)
        Me.txtcheque.TabIndex = 219
        Me.txtcheque.Visible = False
        '
        'txtmodpamt
        '
        Me.txtmodpamt.Location = New System.Drawing.Point(386, 185)
        Me.txtmodpamt.Name = "txtmodpamt"
        Me.txtmodpamt.Size = New System.Drawing.Size(71, 26)
        Me.txtmodpamt.TabIndex = 218
        Me.txtmodpamt.Visible = False
        '
        'txtpaidamt
        '
        Me.txtpaidamt.Location = New System.Drawing.Point(361, 248)
        Me.txtpaidamt.Name = "txtpaidamt"
        Me.txtpaidamt.ReadOnly = True
        Me.txtpaidamt.Size = New System.Drawing.Size(153, 26)
        Me.txtpaidamt.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(248, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 19)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Total Payment :"
        '
        'txttotalamt
        '
        Me.txttotalamt.Location = New System.Drawing.Point(89, 247)
        Me.txttotalamt.Name = "txttotalamt"
        Me.txttotalamt.ReadOnly = True
        Me.txttotalamt.Size = New System.Drawing.Size(153, 26)
        Me.txttotalamt.TabIndex = 39
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 250)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 19)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Total Amt :"
        '
        'txtBalance
        '
        Me.txtBalance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBalance.Location = New System.Drawing.Point(589, 248)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.ReadOnly = True
        Me.txtBalance.Size = New System.Drawing.Size(102, 26)
        Me.txtBalance.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(520, 251)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 19)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Balance :"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.cbosuper)
        Me.GroupBox1.Controls.Add(Me.Superstockist)
        Me.GroupBox1.Location = New System.Drawing.Point(447, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 51)
        Me.GroupBox1.TabIndex = 129
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Type Name and Press Enter Key"
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(243, 22)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(146, 26)
        Me.dtpTo.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(206, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 19)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "To :"
        '
        'lblPNo
        '
        Me.lblPNo.AutoSize = True
        Me.lblPNo.BackColor = System.Drawing.Color.Transparent
        Me.lblPNo.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPNo.Location = New System.Drawing.Point(-99, 42)
        Me.lblPNo.Name = "lblPNo"
        Me.lblPNo.Size = New System.Drawing.Size(65, 17)
        Me.lblPNo.TabIndex = 13
        Me.lblPNo.Text = "SEARCH"
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(56, 20)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(142, 26)
        Me.dtpFrom.TabIndex = 12
        '
        'Panel2
        '
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.dtpPaydate)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtfyear)
        Me.Panel2.Controls.Add(Me.lblno)
        Me.Panel2.Location = New System.Drawing.Point(0, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(436, 33)
        Me.Panel2.TabIndex = 133
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sales Accounts"
        '
        'dtpPaydate
        '
        Me.dtpPaydate.Location = New System.Drawing.Point(318, 5)
        Me.dtpPaydate.Name = "dtpPaydate"
        Me.dtpPaydate.Size = New System.Drawing.Size(115, 26)
        Me.dtpPaydate.TabIndex = 37
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(238, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 19)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Pay Date :"
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(150, 5)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(83, 26)
        Me.txtfyear.TabIndex = 220
        Me.txtfyear.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(1, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 19)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "From :"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox4.Controls.Add(Me.dtpTo)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.lblPNo)
        Me.GroupBox4.Controls.Add(Me.dtpFrom)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 35)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(407, 50)
        Me.GroupBox4.TabIndex = 131
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "           Search By Date"
        '
        'lblid
        '
        Me.lblid.AutoSize = True
        Me.lblid.BackColor = System.Drawing.Color.Transparent
        Me.lblid.Location = New System.Drawing.Point(884, 562)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(18, 19)
        Me.lblid.TabIndex = 219
        Me.lblid.Text = "0"
        Me.lblid.Visible = False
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
        Me.GroupBox8.Location = New System.Drawing.Point(1, 395)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(209, 125)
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
        Me.ExpandablePanel1.Location = New System.Drawing.Point(57, 62)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(137, 55)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 214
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
        Me.rb6.Location = New System.Drawing.Point(74, 29)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(60, 23)
        Me.rb6.TabIndex = 4
        Me.rb6.TabStop = True
        Me.rb6.Text = "Cash"
        Me.rb6.UseVisualStyleBackColor = True
        '
        'rb5
        '
        Me.rb5.AutoSize = True
        Me.rb5.Location = New System.Drawing.Point(3, 28)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(79, 23)
        Me.rb5.TabIndex = 3
        Me.rb5.TabStop = True
        Me.rb5.Text = "Cheque"
        Me.rb5.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(2, 64)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(60, 23)
        Me.rb4.TabIndex = 213
        Me.rb4.TabStop = True
        Me.rb4.Text = "Both"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(53, 27)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(23, 24)
        Me.Label44.TabIndex = 212
        Me.Label44.Text = "/"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(75, 14)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(115, 19)
        Me.Label45.TabIndex = 78
        Me.Label45.Text = "Through Bank"
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(151, 31)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(60, 23)
        Me.rb3.TabIndex = 2
        Me.rb3.TabStop = True
        Me.rb3.Text = "Cash"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(75, 30)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(79, 23)
        Me.rb2.TabIndex = 1
        Me.rb2.TabStop = True
        Me.rb2.Text = "Cheque"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(0, 29)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(60, 23)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Cash"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(-3, 554)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 19)
        Me.Label33.TabIndex = 223
        Me.Label33.Text = "Bank Balc:"
        Me.Label33.Visible = False
        '
        'txtcbal
        '
        Me.txtcbal.Enabled = False
        Me.txtcbal.Location = New System.Drawing.Point(79, 552)
        Me.txtcbal.Name = "txtcbal"
        Me.txtcbal.Size = New System.Drawing.Size(131, 26)
        Me.txtcbal.TabIndex = 222
        Me.txtcbal.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(454, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 19)
        Me.Label6.TabIndex = 117
        Me.Label6.Text = "Narration :"
        '
        'txtNarration
        '
        Me.txtNarration.Location = New System.Drawing.Point(543, 86)
        Me.txtNarration.Name = "txtNarration"
        Me.txtNarration.Size = New System.Drawing.Size(265, 26)
        Me.txtNarration.TabIndex = 225
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(586, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(293, 15)
        Me.Label14.TabIndex = 218
        Me.Label14.Text = "* Click Select Corresponding to the record to Modify"
        '
        'salesaccountsOld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(933, 579)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtNarration)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtcashbal)
        Me.Controls.Add(Me.txtcbal)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.lblid)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "salesaccountsOld"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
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
