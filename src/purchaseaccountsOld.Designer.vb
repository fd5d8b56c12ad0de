Partial Class purchaseaccountsOld
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle12 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle13 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbosuper = New System.Windows.Forms.TextBox()
        Me.Superstockist = New System.Windows.Forms.Label()
        Me.dtpPaydate = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnPay = New System.Windows.Forms.Button()
        Me.txtBalance = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtRctAmt = New System.Windows.Forms.TextBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colmodify = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colpno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPaydate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbillamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBranch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAccno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheckstate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblRctAmt = New System.Windows.Forms.Label()
        Me.txtoeid = New System.Windows.Forms.TextBox()
        Me.txtcheque = New System.Windows.Forms.TextBox()
        Me.txtmodchamt = New System.Windows.Forms.TextBox()
        Me.txtmodacno = New System.Windows.Forms.TextBox()
        Me.txtpaidamt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttotalamt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPNo = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Btnprnt = New System.Windows.Forms.Button()
        Me.txtamt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtbank = New System.Windows.Forms.ComboBox()
        Me.txtaccno = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtbranch = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnmodify = New System.Windows.Forms.Button()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtcno = New System.Windows.Forms.TextBox()
        Me.dtpchdate = New System.Windows.Forms.DateTimePicker()
        Me.txtBAmt = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPAmt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtGtotal = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtcashbal = New System.Windows.Forms.TextBox()
        Me.lblno = New System.Windows.Forms.Label()
        Me.txtmodpamt = New System.Windows.Forms.TextBox()
        Me.lblid = New System.Windows.Forms.Label()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtactual = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtcbal = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.cbosuper)
        Me.GroupBox1.Controls.Add(Me.Superstockist)
        Me.GroupBox1.Location = New System.Drawing.Point(347, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(462, 53)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Type Name and press Enter Key"
        '
        'cbosuper
        '
        Me.cbosuper.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbosuper.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbosuper.Location = New System.Drawing.Point(109, 22)
        Me.cbosuper.Name = "cbosuper"
        Me.cbosuper.Size = New System.Drawing.Size(345, 26)
        Me.cbosuper.TabIndex = 116
        '
        'Superstockist
        '
        Me.Superstockist.AutoSize = True
        Me.Superstockist.BackColor = System.Drawing.Color.Transparent
        Me.Superstockist.Location = New System.Drawing.Point(24, 26)
        Me.Superstockist.Name = "Superstockist"
        Me.Superstockist.Size = New System.Drawing.Size(84, 18)
        Me.Superstockist.TabIndex = 23
        Me.Superstockist.Text = "Distributer :"
        '
        'dtpPaydate
        '
        Me.dtpPaydate.Location = New System.Drawing.Point(449, 2)
        Me.dtpPaydate.Name = "dtpPaydate"
        Me.dtpPaydate.Size = New System.Drawing.Size(152, 26)
        Me.dtpPaydate.TabIndex = 37
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(404, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 18)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Date :"
        '
        'btnPay
        '
        Me.btnPay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPay.Location = New System.Drawing.Point(291, 122)
        Me.btnPay.Name = "btnPay"
        Me.btnPay.Size = New System.Drawing.Size(65, 26)
        Me.btnPay.TabIndex = 32
        Me.btnPay.Text = "Pay"
        Me.btnPay.UseVisualStyleBackColor = True
        '
        'txtBalance
        '
        Me.txtBalance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBalance.Location = New System.Drawing.Point(819, 286)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.ReadOnly = True
        Me.txtBalance.Size = New System.Drawing.Size(153, 26)
        Me.txtBalance.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(757, 289)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 18)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Balance :"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox2.Controls.Add(Me.txtRctAmt)
        Me.GroupBox2.Controls.Add(Me.dgv)
        Me.GroupBox2.Controls.Add(Me.lblRctAmt)
        Me.GroupBox2.Controls.Add(Me.txtoeid)
        Me.GroupBox2.Controls.Add(Me.txtcheque)
        Me.GroupBox2.Controls.Add(Me.txtmodchamt)
        Me.GroupBox2.Controls.Add(Me.txtmodacno)
        Me.GroupBox2.Controls.Add(Me.txtpaidamt)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txttotalamt)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtBalance)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(986, 313)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "   Present Account  Details"
        '
        'txtRctAmt
        '
        Me.txtRctAmt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRctAmt.Location = New System.Drawing.Point(600, 286)
        Me.txtRctAmt.Name = "txtRctAmt"
        Me.txtRctAmt.ReadOnly = True
        Me.txtRctAmt.Size = New System.Drawing.Size(153, 26)
        Me.txtRctAmt.TabIndex = 167
        Me.txtRctAmt.Visible = False
        '
        'dgv
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colselect, Me.colmodify, Me.colpno, Me.colPaydate, Me.colbillamt, Me.colmode, Me.colbank, Me.colCno, Me.DataGridViewTextBoxColumn12, Me.chdate, Me.DataGridViewTextBoxColumn14, Me.colslno, Me.colpid, Me.colBranch, Me.colAccno, Me.colCheckstate})
        Me.dgv.Location = New System.Drawing.Point(6, 16)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(973, 270)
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
        '
        'colPaydate
        '
        DataGridViewCellStyle21.Format = "d"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.colPaydate.DefaultCellStyle = DataGridViewCellStyle21
        Me.colPaydate.HeaderText = "Pay Date"
        Me.colPaydate.Name = "colPaydate"
        Me.colPaydate.ReadOnly = True
        Me.colPaydate.Width = 130
        '
        'colbillamt
        '
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = Nothing
        Me.colbillamt.DefaultCellStyle = DataGridViewCellStyle31
        Me.colbillamt.HeaderText = "Total"
        Me.colbillamt.Name = "colbillamt"
        Me.colbillamt.ReadOnly = True
        Me.colbillamt.Width = 120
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
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle41.Format = "N2"
        DataGridViewCellStyle41.NullValue = Nothing
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn12.HeaderText = "CheAmt"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.ToolTipText = "ChequeAmount"
        Me.DataGridViewTextBoxColumn12.Width = 120
        '
        'chdate
        '
        DataGridViewCellStyle51.Format = "d"
        DataGridViewCellStyle51.NullValue = Nothing
        Me.chdate.DefaultCellStyle = DataGridViewCellStyle51
        Me.chdate.HeaderText = "CheDate"
        Me.chdate.Name = "chdate"
        Me.chdate.ReadOnly = True
        Me.chdate.Width = 120
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn14.HeaderText = "Paid"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 120
        '
        'colslno
        '
        Me.colslno.HeaderText = "Slno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        '
        'colpid
        '
        Me.colpid.HeaderText = "pid"
        Me.colpid.Name = "colpid"
        Me.colpid.ReadOnly = True
        '
        'colBranch
        '
        Me.colBranch.HeaderText = "Branch"
        Me.colBranch.Name = "colBranch"
        Me.colBranch.ReadOnly = True
        '
        'colAccno
        '
        Me.colAccno.HeaderText = "Accno"
        Me.colAccno.Name = "colAccno"
        Me.colAccno.ReadOnly = True
        '
        'colCheckstate
        '
        Me.colCheckstate.HeaderText = "check state"
        Me.colCheckstate.Name = "colCheckstate"
        Me.colCheckstate.ReadOnly = True
        '
        'lblRctAmt
        '
        Me.lblRctAmt.AutoSize = True
        Me.lblRctAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblRctAmt.Location = New System.Drawing.Point(512, 289)
        Me.lblRctAmt.Name = "lblRctAmt"
        Me.lblRctAmt.Size = New System.Drawing.Size(85, 18)
        Me.lblRctAmt.TabIndex = 166
        Me.lblRctAmt.Text = "Receipt Bal :"
        Me.lblRctAmt.Visible = False
        '
        'txtoeid
        '
        Me.txtoeid.Location = New System.Drawing.Point(400, 161)
        Me.txtoeid.Name = "txtoeid"
        Me.txtoeid.Size = New System.Drawing.Size(64, 26)
        Me.txtoeid.TabIndex = 214
        Me.txtoeid.Visible = False
        '
        'txtcheque
        '
        Me.txtcheque.Location = New System.Drawing.Point(347, 163)
        Me.txtcheque.Name = "txtcheque"
        Me.txtcheque.Size = New System.Drawing.Size(49, 26)
        Me.txtcheque.TabIndex = 213
        Me.txtcheque.Visible = False
        '
        'txtmodchamt
        '
        Me.txtmodchamt.Location = New System.Drawing.Point(597, 162)
        Me.txtmodchamt.Name = "txtmodchamt"
        Me.txtmodchamt.Size = New System.Drawing.Size(71, 26)
        Me.txtmodchamt.TabIndex = 212
        Me.txtmodchamt.Visible = False
        '
        'txtmodacno
        '
        Me.txtmodacno.Location = New System.Drawing.Point(520, 163)
        Me.txtmodacno.Name = "txtmodacno"
        Me.txtmodacno.Size = New System.Drawing.Size(71, 26)
        Me.txtmodacno.TabIndex = 211
        Me.txtmodacno.Visible = False
        '
        'txtpaidamt
        '
        Me.txtpaidamt.Location = New System.Drawing.Point(354, 286)
        Me.txtpaidamt.Name = "txtpaidamt"
        Me.txtpaidamt.ReadOnly = True
        Me.txtpaidamt.Size = New System.Drawing.Size(153, 26)
        Me.txtpaidamt.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(248, 289)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 18)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Total Payment :"
        '
        'txttotalamt
        '
        Me.txttotalamt.Location = New System.Drawing.Point(87, 286)
        Me.txttotalamt.Name = "txttotalamt"
        Me.txttotalamt.ReadOnly = True
        Me.txttotalamt.Size = New System.Drawing.Size(153, 26)
        Me.txttotalamt.TabIndex = 39
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(11, 289)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 18)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Total Amt :"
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
        Me.GroupBox4.Location = New System.Drawing.Point(3, 38)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(330, 55)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Search By Date"
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(208, 22)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(107, 26)
        Me.dtpTo.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(177, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 18)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "To :"
        '
        'lblPNo
        '
        Me.lblPNo.AutoSize = True
        Me.lblPNo.BackColor = System.Drawing.Color.Transparent
        Me.lblPNo.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPNo.Location = New System.Drawing.Point(-99, 36)
        Me.lblPNo.Name = "lblPNo"
        Me.lblPNo.Size = New System.Drawing.Size(65, 18)
        Me.lblPNo.TabIndex = 13
        Me.lblPNo.Text = "SEARCH"
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(64, 22)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(107, 26)
        Me.dtpFrom.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(11, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 18)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "From :"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.dtpPaydate)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Location = New System.Drawing.Point(0, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(606, 33)
        Me.Panel2.TabIndex = 126
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(10, -5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Purchase Accounts"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "Distributer"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 167
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "Pay Date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.ToolTipText = "PurchaseDate"
        Me.DataGridViewTextBoxColumn2.Width = 166
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle3.Format = "C1"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "Payment"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 167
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
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn6.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.ToolTipText = "ChequeNo"
        Me.DataGridViewTextBoxColumn6.Width = 131
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn7.HeaderText = "ChequeAmount"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.ToolTipText = "ChequeAmount"
        Me.DataGridViewTextBoxColumn7.Width = 79
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn8.HeaderText = "Pay Date"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 79
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn9.HeaderText = "CashPayment"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 78
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn10.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 79
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn11.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 200
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Btnprnt)
        Me.GroupBox3.Controls.Add(Me.txtamt)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtbank)
        Me.GroupBox3.Controls.Add(Me.txtaccno)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtbranch)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.btnmodify)
        Me.GroupBox3.Controls.Add(Me.btnrefresh)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtcno)
        Me.GroupBox3.Controls.Add(Me.dtpchdate)
        Me.GroupBox3.Controls.Add(Me.txtBAmt)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtPAmt)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.btnPay)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtGtotal)
        Me.GroupBox3.Location = New System.Drawing.Point(285, 417)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(672, 164)
        Me.GroupBox3.TabIndex = 128
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "                                                                   " & _
            "                  Payment Details"
        '
        'Btnprnt
        '
        Me.Btnprnt.Location = New System.Drawing.Point(490, 122)
        Me.Btnprnt.Name = "Btnprnt"
        Me.Btnprnt.Size = New System.Drawing.Size(65, 26)
        Me.Btnprnt.TabIndex = 166
        Me.Btnprnt.Text = "Print"
        Me.Btnprnt.UseVisualStyleBackColor = True
        '
        'txtamt
        '
        Me.txtamt.Location = New System.Drawing.Point(97, 121)
        Me.txtamt.Name = "txtamt"
        Me.txtamt.Size = New System.Drawing.Size(127, 26)
        Me.txtamt.TabIndex = 164
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(21, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 18)
        Me.Label6.TabIndex = 165
        Me.Label6.Text = "Bank amt :"
        '
        'txtbank
        '
        Me.txtbank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtbank.FormattingEnabled = True
        Me.txtbank.Location = New System.Drawing.Point(97, 17)
        Me.txtbank.Name = "txtbank"
        Me.txtbank.Size = New System.Drawing.Size(127, 26)
        Me.txtbank.TabIndex = 163
        '
        'txtaccno
        '
        Me.txtaccno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtaccno.FormattingEnabled = True
        Me.txtaccno.Location = New System.Drawing.Point(97, 69)
        Me.txtaccno.Name = "txtaccno"
        Me.txtaccno.Size = New System.Drawing.Size(127, 26)
        Me.txtaccno.TabIndex = 162
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(4, 72)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 18)
        Me.Label15.TabIndex = 161
        Me.Label15.Text = "Account No. :"
        '
        'txtbranch
        '
        Me.txtbranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtbranch.FormattingEnabled = True
        Me.txtbranch.Location = New System.Drawing.Point(97, 43)
        Me.txtbranch.Name = "txtbranch"
        Me.txtbranch.Size = New System.Drawing.Size(127, 26)
        Me.txtbranch.TabIndex = 160
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(35, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 18)
        Me.Label9.TabIndex = 159
        Me.Label9.Text = "Branch :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(13, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 18)
        Me.Label10.TabIndex = 157
        Me.Label10.Text = "Cheque No.:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(6, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 18)
        Me.Label17.TabIndex = 156
        Me.Label17.Text = "Bank  Name :"
        '
        'btnmodify
        '
        Me.btnmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodify.Location = New System.Drawing.Point(424, 122)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(65, 26)
        Me.btnmodify.TabIndex = 119
        Me.btnmodify.Text = "Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'btnrefresh
        '
        Me.btnrefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrefresh.Location = New System.Drawing.Point(357, 122)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(65, 26)
        Me.btnrefresh.TabIndex = 116
        Me.btnrefresh.Text = "Refresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(15, -1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 18)
        Me.Label22.TabIndex = 109
        Me.Label22.Text = "Cheque Details "
        '
        'txtcno
        '
        Me.txtcno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcno.Location = New System.Drawing.Point(97, 95)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.Size = New System.Drawing.Size(127, 26)
        Me.txtcno.TabIndex = 98
        '
        'dtpchdate
        '
        Me.dtpchdate.Location = New System.Drawing.Point(358, 17)
        Me.dtpchdate.Name = "dtpchdate"
        Me.dtpchdate.Size = New System.Drawing.Size(123, 26)
        Me.dtpchdate.TabIndex = 111
        '
        'txtBAmt
        '
        Me.txtBAmt.Location = New System.Drawing.Point(358, 96)
        Me.txtBAmt.Name = "txtBAmt"
        Me.txtBAmt.ReadOnly = True
        Me.txtBAmt.Size = New System.Drawing.Size(123, 26)
        Me.txtBAmt.TabIndex = 115
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(260, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 18)
        Me.Label21.TabIndex = 102
        Me.Label21.Text = "Cheque Date :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(236, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 18)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Balance Amount :"
        '
        'txtPAmt
        '
        Me.txtPAmt.Location = New System.Drawing.Point(358, 70)
        Me.txtPAmt.Name = "txtPAmt"
        Me.txtPAmt.Size = New System.Drawing.Size(123, 26)
        Me.txtPAmt.TabIndex = 113
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(259, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 18)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Paid amount :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(306, 51)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 18)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Total :"
        '
        'txtGtotal
        '
        Me.txtGtotal.Location = New System.Drawing.Point(358, 44)
        Me.txtGtotal.Name = "txtGtotal"
        Me.txtGtotal.ReadOnly = True
        Me.txtGtotal.Size = New System.Drawing.Size(123, 26)
        Me.txtGtotal.TabIndex = 107
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Green
        Me.Label37.Location = New System.Drawing.Point(149, 541)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(81, 18)
        Me.Label37.TabIndex = 208
        Me.Label37.Text = "Cash Balc :"
        '
        'txtcashbal
        '
        Me.txtcashbal.Location = New System.Drawing.Point(149, 557)
        Me.txtcashbal.Name = "txtcashbal"
        Me.txtcashbal.ReadOnly = True
        Me.txtcashbal.Size = New System.Drawing.Size(124, 26)
        Me.txtcashbal.TabIndex = 207
        '
        'lblno
        '
        Me.lblno.AutoSize = True
        Me.lblno.BackColor = System.Drawing.Color.Transparent
        Me.lblno.Location = New System.Drawing.Point(650, 12)
        Me.lblno.Name = "lblno"
        Me.lblno.Size = New System.Drawing.Size(26, 18)
        Me.lblno.TabIndex = 117
        Me.lblno.Text = "No"
        Me.lblno.Visible = False
        '
        'txtmodpamt
        '
        Me.txtmodpamt.Location = New System.Drawing.Point(468, 275)
        Me.txtmodpamt.Name = "txtmodpamt"
        Me.txtmodpamt.Size = New System.Drawing.Size(46, 26)
        Me.txtmodpamt.TabIndex = 217
        Me.txtmodpamt.Visible = False
        '
        'lblid
        '
        Me.lblid.AutoSize = True
        Me.lblid.BackColor = System.Drawing.Color.Transparent
        Me.lblid.Location = New System.Drawing.Point(711, 8)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(16, 18)
        Me.lblid.TabIndex = 218
        Me.lblid.Text = "0"
        Me.lblid.Visible = False
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(733, 17)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(217, 26)
        Me.txtfyear.TabIndex = 219
        Me.txtfyear.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.txtactual)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.rb3)
        Me.GroupBox5.Controls.Add(Me.ExpandablePanel1)
        Me.GroupBox5.Controls.Add(Me.rb2)
        Me.GroupBox5.Controls.Add(Me.rb4)
        Me.GroupBox5.Controls.Add(Me.rb1)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 412)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(273, 123)
        Me.GroupBox5.TabIndex = 220
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Payment Mode"
        '
        'txtactual
        '
        Me.txtactual.Location = New System.Drawing.Point(213, 8)
        Me.txtactual.Name = "txtactual"
        Me.txtactual.Size = New System.Drawing.Size(102, 26)
        Me.txtactual.TabIndex = 148
        Me.txtactual.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(91, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 18)
        Me.Label13.TabIndex = 147
        Me.Label13.Text = "Through bank"
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(164, 34)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(55, 22)
        Me.rb3.TabIndex = 2
        Me.rb3.TabStop = True
        Me.rb3.Text = "Cash"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.AnimationTime = 500
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ExpandablePanel1.Controls.Add(Me.rb6)
        Me.ExpandablePanel1.Controls.Add(Me.rb5)
        Me.ExpandablePanel1.Location = New System.Drawing.Point(98, 66)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(137, 55)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 140
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "Select Anyone"
        '
        'rb6
        '
        Me.rb6.AutoSize = True
        Me.rb6.Location = New System.Drawing.Point(77, 24)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(55, 22)
        Me.rb6.TabIndex = 4
        Me.rb6.TabStop = True
        Me.rb6.Text = "Cash"
        Me.rb6.UseVisualStyleBackColor = True
        '
        'rb5
        '
        Me.rb5.AutoSize = True
        Me.rb5.Location = New System.Drawing.Point(1, 24)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(72, 22)
        Me.rb5.TabIndex = 3
        Me.rb5.TabStop = True
        Me.rb5.Text = "Cheque"
        Me.rb5.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(94, 33)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(72, 22)
        Me.rb2.TabIndex = 1
        Me.rb2.TabStop = True
        Me.rb2.Text = "Cheque"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(33, 68)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(56, 22)
        Me.rb4.TabIndex = 3
        Me.rb4.TabStop = True
        Me.rb4.Text = "Both"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(11, 33)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(55, 22)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Cash"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Green
        Me.Label33.Location = New System.Drawing.Point(13, 541)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 18)
        Me.Label33.TabIndex = 210
        Me.Label33.Text = "Bank Balc:"
        '
        'txtcbal
        '
        Me.txtcbal.Enabled = False
        Me.txtcbal.Location = New System.Drawing.Point(13, 557)
        Me.txtcbal.Name = "txtcbal"
        Me.txtcbal.Size = New System.Drawing.Size(131, 26)
        Me.txtcbal.TabIndex = 209
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.txtcbal)
        Me.Panel1.Controls.Add(Me.lblno)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.txtcashbal)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.txtfyear)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.lblid)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.txtmodpamt)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(986, 588)
        Me.Panel1.TabIndex = 221
        '
        'purchaseaccountsOld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(986, 588)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "purchaseaccountsOld"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ":: :: :: :: :: :: :: ::"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
