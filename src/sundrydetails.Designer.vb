<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sundrydetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sundrydetails))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtname1 = New System.Windows.Forms.TextBox()
        Me.txtCreditLimit = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblno = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txttotalcreditors = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttotaldebtors = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnprintcreditors = New System.Windows.Forms.Button()
        Me.btnprintdebitors = New System.Windows.Forms.Button()
        Me.dgvcreditor = New System.Windows.Forms.DataGridView()
        Me.colselect1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBalance1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBtnDetails = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colbtnSetlimit1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colLimit1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvdebitor = New System.Windows.Forms.DataGridView()
        Me.colselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbtnSetlimit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colLimit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnclear = New System.Windows.Forms.Button()
        Me.btnmodify = New System.Windows.Forms.Button()
        Me.bnEnter = New System.Windows.Forms.Button()
        Me.cboCD = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.txtBalance = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvcreditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvdebitor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txtname1)
        Me.Panel2.Controls.Add(Me.txtCreditLimit)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.lblno)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.txttotalcreditors)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txttotaldebtors)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.btnprintcreditors)
        Me.Panel2.Controls.Add(Me.btnprintdebitors)
        Me.Panel2.Controls.Add(Me.dgvcreditor)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.dgvdebitor)
        Me.Panel2.Controls.Add(Me.btnclear)
        Me.Panel2.Controls.Add(Me.btnmodify)
        Me.Panel2.Controls.Add(Me.bnEnter)
        Me.Panel2.Controls.Add(Me.cboCD)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtname)
        Me.Panel2.Controls.Add(Me.txtBalance)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(2, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(983, 583)
        Me.Panel2.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(244, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 17)
        Me.Label10.TabIndex = 111
        Me.Label10.Text = "-"
        '
        'txtname1
        '
        Me.txtname1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtname1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtname1.Location = New System.Drawing.Point(262, 46)
        Me.txtname1.Name = "txtname1"
        Me.txtname1.Size = New System.Drawing.Size(175, 25)
        Me.txtname1.TabIndex = 110
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.Location = New System.Drawing.Point(766, 45)
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Size = New System.Drawing.Size(166, 25)
        Me.txtCreditLimit.TabIndex = 109
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(678, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 17)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "Credit Limit"
        '
        'lblno
        '
        Me.lblno.AutoSize = True
        Me.lblno.BackColor = System.Drawing.Color.Transparent
        Me.lblno.Location = New System.Drawing.Point(360, 14)
        Me.lblno.Name = "lblno"
        Me.lblno.Size = New System.Drawing.Size(0, 17)
        Me.lblno.TabIndex = 107
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtsearch)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 74)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(357, 48)
        Me.GroupBox1.TabIndex = 106
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Index"
        '
        'txtsearch
        '
        Me.txtsearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtsearch.Location = New System.Drawing.Point(88, 19)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(239, 25)
        Me.txtsearch.TabIndex = 107
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(11, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 17)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "By Name :"
        '
        'txttotalcreditors
        '
        Me.txttotalcreditors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txttotalcreditors.Location = New System.Drawing.Point(327, 530)
        Me.txttotalcreditors.Name = "txttotalcreditors"
        Me.txttotalcreditors.ReadOnly = True
        Me.txttotalcreditors.Size = New System.Drawing.Size(156, 25)
        Me.txttotalcreditors.TabIndex = 105
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(280, 533)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 17)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Total :"
        '
        'txttotaldebtors
        '
        Me.txttotaldebtors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txttotaldebtors.Location = New System.Drawing.Point(810, 530)
        Me.txttotaldebtors.Name = "txttotaldebtors"
        Me.txttotaldebtors.ReadOnly = True
        Me.txttotaldebtors.Size = New System.Drawing.Size(156, 25)
        Me.txttotaldebtors.TabIndex = 103
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(763, 533)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 17)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Total :"
        '
        'btnprintcreditors
        '
        Me.btnprintcreditors.BackgroundImage = CType(resources.GetObject("btnprintcreditors.BackgroundImage"), System.Drawing.Image)
        Me.btnprintcreditors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnprintcreditors.Location = New System.Drawing.Point(565, 531)
        Me.btnprintcreditors.Name = "btnprintcreditors"
        Me.btnprintcreditors.Size = New System.Drawing.Size(123, 23)
        Me.btnprintcreditors.TabIndex = 101
        Me.btnprintcreditors.Text = "Print Debtors"
        Me.btnprintcreditors.UseVisualStyleBackColor = False
        '
        'btnprintdebitors
        '
        Me.btnprintdebitors.BackgroundImage = CType(resources.GetObject("btnprintdebitors.BackgroundImage"), System.Drawing.Image)
        Me.btnprintdebitors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnprintdebitors.Location = New System.Drawing.Point(9, 530)
        Me.btnprintdebitors.Name = "btnprintdebitors"
        Me.btnprintdebitors.Size = New System.Drawing.Size(129, 23)
        Me.btnprintdebitors.TabIndex = 100
        Me.btnprintdebitors.Text = "Print Creditors"
        Me.btnprintdebitors.UseVisualStyleBackColor = False
        '
        'dgvcreditor
        '
        Me.dgvcreditor.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvcreditor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvcreditor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colselect1, Me.colName1, Me.colBalance1, Me.colslno1, Me.colBtnDetails, Me.colbtnSetlimit1, Me.colLimit1})
        Me.dgvcreditor.Location = New System.Drawing.Point(485, 147)
        Me.dgvcreditor.Name = "dgvcreditor"
        Me.dgvcreditor.ReadOnly = True
        Me.dgvcreditor.RowHeadersVisible = False
        Me.dgvcreditor.Size = New System.Drawing.Size(493, 373)
        Me.dgvcreditor.TabIndex = 99
        '
        'colselect1
        '
        Me.colselect1.DataPropertyName = "colselect1"
        Me.colselect1.HeaderText = ""
        Me.colselect1.Name = "colselect1"
        Me.colselect1.ReadOnly = True
        Me.colselect1.Text = "Select"
        Me.colselect1.UseColumnTextForButtonValue = True
        Me.colselect1.Width = 60
        '
        'colName1
        '
        Me.colName1.HeaderText = "Name"
        Me.colName1.Name = "colName1"
        Me.colName1.ReadOnly = True
        Me.colName1.Width = 200
        '
        'colBalance1
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colBalance1.DefaultCellStyle = DataGridViewCellStyle1
        Me.colBalance1.HeaderText = "Balance"
        Me.colBalance1.Name = "colBalance1"
        Me.colBalance1.ReadOnly = True
        Me.colBalance1.Width = 110
        '
        'colslno1
        '
        Me.colslno1.HeaderText = "Slno"
        Me.colslno1.Name = "colslno1"
        Me.colslno1.ReadOnly = True
        Me.colslno1.Width = 5
        '
        'colBtnDetails
        '
        Me.colBtnDetails.HeaderText = ""
        Me.colBtnDetails.Name = "colBtnDetails"
        Me.colBtnDetails.ReadOnly = True
        Me.colBtnDetails.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colBtnDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colBtnDetails.Text = "..."
        Me.colBtnDetails.UseColumnTextForButtonValue = True
        Me.colBtnDetails.Visible = False
        Me.colBtnDetails.Width = 25
        '
        'colbtnSetlimit1
        '
        Me.colbtnSetlimit1.HeaderText = ""
        Me.colbtnSetlimit1.Name = "colbtnSetlimit1"
        Me.colbtnSetlimit1.ReadOnly = True
        Me.colbtnSetlimit1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colbtnSetlimit1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colbtnSetlimit1.Text = "Set Limit"
        Me.colbtnSetlimit1.UseColumnTextForButtonValue = True
        Me.colbtnSetlimit1.Width = 80
        '
        'colLimit1
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colLimit1.DefaultCellStyle = DataGridViewCellStyle4
        Me.colLimit1.HeaderText = "Lmit"
        Me.colLimit1.Name = "colLimit1"
        Me.colLimit1.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(7, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "Creditors"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(487, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 17)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "Debtors"
        '
        'dgvdebitor
        '
        Me.dgvdebitor.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvdebitor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvdebitor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colselect, Me.colname, Me.colbalance, Me.colslno, Me.colbtnSetlimit, Me.colLimit})
        Me.dgvdebitor.Location = New System.Drawing.Point(3, 147)
        Me.dgvdebitor.Name = "dgvdebitor"
        Me.dgvdebitor.ReadOnly = True
        Me.dgvdebitor.RowHeadersVisible = False
        Me.dgvdebitor.Size = New System.Drawing.Size(480, 373)
        Me.dgvdebitor.TabIndex = 95
        '
        'colselect
        '
        Me.colselect.HeaderText = ""
        Me.colselect.Name = "colselect"
        Me.colselect.ReadOnly = True
        Me.colselect.Text = "Select"
        Me.colselect.UseColumnTextForButtonValue = True
        Me.colselect.Width = 75
        '
        'colname
        '
        Me.colname.HeaderText = "Name"
        Me.colname.Name = "colname"
        Me.colname.ReadOnly = True
        Me.colname.Width = 180
        '
        'colbalance
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colbalance.DefaultCellStyle = DataGridViewCellStyle5
        Me.colbalance.HeaderText = "Balance"
        Me.colbalance.Name = "colbalance"
        Me.colbalance.ReadOnly = True
        '
        'colslno
        '
        Me.colslno.HeaderText = "Slno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 5
        '
        'colbtnSetlimit
        '
        Me.colbtnSetlimit.HeaderText = ""
        Me.colbtnSetlimit.Name = "colbtnSetlimit"
        Me.colbtnSetlimit.ReadOnly = True
        Me.colbtnSetlimit.Text = "Set CreditLimt"
        Me.colbtnSetlimit.UseColumnTextForButtonValue = True
        '
        'colLimit
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colLimit.DefaultCellStyle = DataGridViewCellStyle2
        Me.colLimit.HeaderText = "Limit"
        Me.colLimit.Name = "colLimit"
        Me.colLimit.ReadOnly = True
        '
        'btnclear
        '
        Me.btnclear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnclear.Location = New System.Drawing.Point(840, 77)
        Me.btnclear.Name = "btnclear"
        Me.btnclear.Size = New System.Drawing.Size(126, 23)
        Me.btnclear.TabIndex = 94
        Me.btnclear.Text = "Refresh/Get List"
        Me.btnclear.UseVisualStyleBackColor = True
        '
        'btnmodify
        '
        Me.btnmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodify.Location = New System.Drawing.Point(771, 77)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(65, 23)
        Me.btnmodify.TabIndex = 93
        Me.btnmodify.Text = "Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'bnEnter
        '
        Me.bnEnter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bnEnter.Location = New System.Drawing.Point(702, 77)
        Me.bnEnter.Name = "bnEnter"
        Me.bnEnter.Size = New System.Drawing.Size(63, 23)
        Me.bnEnter.TabIndex = 92
        Me.bnEnter.Text = "Submit"
        Me.bnEnter.UseVisualStyleBackColor = False
        '
        'cboCD
        '
        Me.cboCD.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCD.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCD.FormattingEnabled = True
        Me.cboCD.Items.AddRange(New Object() {"Debtor", "Creditor"})
        Me.cboCD.Location = New System.Drawing.Point(202, 14)
        Me.cboCD.Name = "cboCD"
        Me.cboCD.Size = New System.Drawing.Size(216, 25)
        Me.cboCD.TabIndex = 91
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(183, 17)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Select (Creditor /Debtor)"
        '
        'txtname
        '
        Me.txtname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtname.Location = New System.Drawing.Point(63, 45)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(175, 25)
        Me.txtname.TabIndex = 0
        '
        'txtBalance
        '
        Me.txtBalance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBalance.Location = New System.Drawing.Point(512, 45)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Size = New System.Drawing.Size(159, 25)
        Me.txtBalance.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(451, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 17)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Balance :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Name :"
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.HeaderText = "Distributer"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 167
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn2.HeaderText = "Pay Date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 166
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle7.Format = "C1"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn3.HeaderText = "Payment"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 167
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle8.Format = "C1"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn4.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 166
        '
        'sundrydetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(986, 559)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "sundrydetails"
        Me.Text = ":: :: :: :: SUNDRY DEBITORS/CREDITORS :: :: :: ::"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvcreditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvdebitor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboCD As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnclear As System.Windows.Forms.Button
    Friend WithEvents btnmodify As System.Windows.Forms.Button
    Friend WithEvents bnEnter As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvdebitor As System.Windows.Forms.DataGridView
    Friend WithEvents dgvcreditor As System.Windows.Forms.DataGridView
    Friend WithEvents btnprintcreditors As System.Windows.Forms.Button
    Friend WithEvents btnprintdebitors As System.Windows.Forms.Button
    Friend WithEvents txttotaldebtors As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txttotalcreditors As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents lblno As System.Windows.Forms.Label
    Friend WithEvents txtCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents colselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbtnSetlimit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colLimit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colselect1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBalance1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBtnDetails As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colbtnSetlimit1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colLimit1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtname1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
