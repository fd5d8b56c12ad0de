<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sundrydetailsOld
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sundrydetailsOld))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnprt = New System.Windows.Forms.Panel()
        Me.Btnprnt1 = New System.Windows.Forms.Button()
        Me.Btnprnt = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCreditLimit = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblno = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBalance = New System.Windows.Forms.TextBox()
        Me.txttotalcreditors = New System.Windows.Forms.TextBox()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboCD = New System.Windows.Forms.ComboBox()
        Me.txttotaldebtors = New System.Windows.Forms.TextBox()
        Me.bnEnter = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnmodify = New System.Windows.Forms.Button()
        Me.btnprintcreditors = New System.Windows.Forms.Button()
        Me.btnclear = New System.Windows.Forms.Button()
        Me.btnprintdebitors = New System.Windows.Forms.Button()
        Me.dgvdebitor = New System.Windows.Forms.DataGridView()
        Me.colselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbtnSetlimit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colLimit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvcreditor = New System.Windows.Forms.DataGridView()
        Me.colselect1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBalance1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBtnDetails = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colbtnSetlimit1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colLimit1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2.SuspendLayout()
        Me.btnprt.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvdebitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvcreditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnprt)
        Me.Panel2.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(2, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(983, 583)
        Me.Panel2.TabIndex = 6
        '
        'btnprt
        '
        Me.btnprt.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.btnprt.Controls.Add(Me.Btnprnt1)
        Me.btnprt.Controls.Add(Me.Btnprnt)
        Me.btnprt.Controls.Add(Me.Label10)
        Me.btnprt.Controls.Add(Me.txtCreditLimit)
        Me.btnprt.Controls.Add(Me.Label8)
        Me.btnprt.Controls.Add(Me.Label6)
        Me.btnprt.Controls.Add(Me.Label4)
        Me.btnprt.Controls.Add(Me.lblno)
        Me.btnprt.Controls.Add(Me.Label7)
        Me.btnprt.Controls.Add(Me.GroupBox1)
        Me.btnprt.Controls.Add(Me.txtBalance)
        Me.btnprt.Controls.Add(Me.txttotalcreditors)
        Me.btnprt.Controls.Add(Me.txtname)
        Me.btnprt.Controls.Add(Me.Label5)
        Me.btnprt.Controls.Add(Me.cboCD)
        Me.btnprt.Controls.Add(Me.txttotaldebtors)
        Me.btnprt.Controls.Add(Me.bnEnter)
        Me.btnprt.Controls.Add(Me.Label3)
        Me.btnprt.Controls.Add(Me.btnmodify)
        Me.btnprt.Controls.Add(Me.btnprintcreditors)
        Me.btnprt.Controls.Add(Me.btnclear)
        Me.btnprt.Controls.Add(Me.btnprintdebitors)
        Me.btnprt.Controls.Add(Me.dgvdebitor)
        Me.btnprt.Controls.Add(Me.dgvcreditor)
        Me.btnprt.Controls.Add(Me.Label1)
        Me.btnprt.Controls.Add(Me.Label2)
        Me.btnprt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnprt.Location = New System.Drawing.Point(0, 0)
        Me.btnprt.Name = "btnprt"
        Me.btnprt.Size = New System.Drawing.Size(981, 581)
        Me.btnprt.TabIndex = 110
        '
        'Btnprnt1
        '
        Me.Btnprnt1.Location = New System.Drawing.Point(556, 108)
        Me.Btnprnt1.Name = "Btnprnt1"
        Me.Btnprnt1.Size = New System.Drawing.Size(75, 23)
        Me.Btnprnt1.TabIndex = 112
        Me.Btnprnt1.Text = "Print"
        Me.Btnprnt1.UseVisualStyleBackColor = True
        '
        'Btnprnt
        '
        Me.Btnprnt.Location = New System.Drawing.Point(84, 108)
        Me.Btnprnt.Name = "Btnprnt"
        Me.Btnprnt.Size = New System.Drawing.Size(75, 23)
        Me.Btnprnt.TabIndex = 111
        Me.Btnprnt.Text = "Print"
        Me.Btnprnt.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(621, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(330, 18)
        Me.Label10.TabIndex = 110
        Me.Label10.Text = "* Click Select corresponding to the record to Modify"
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.Location = New System.Drawing.Point(763, 32)
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Size = New System.Drawing.Size(166, 26)
        Me.txtCreditLimit.TabIndex = 109
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(183, 18)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Select (Creditor /Debtor)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(678, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 18)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "Credit Limit"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(3, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 18)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Name :"
        '
        'lblno
        '
        Me.lblno.AutoSize = True
        Me.lblno.BackColor = System.Drawing.Color.Transparent
        Me.lblno.Location = New System.Drawing.Point(357, 14)
        Me.lblno.Name = "lblno"
        Me.lblno.Size = New System.Drawing.Size(0, 18)
        Me.lblno.TabIndex = 107
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(440, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 18)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Balance :"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtsearch)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(0, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(314, 51)
        Me.GroupBox1.TabIndex = 106
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search By"
        '
        'txtsearch
        '
        Me.txtsearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtsearch.Location = New System.Drawing.Point(67, 18)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(239, 26)
        Me.txtsearch.TabIndex = 107
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(8, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 18)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Name :"
        '
        'txtBalance
        '
        Me.txtBalance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBalance.Location = New System.Drawing.Point(509, 32)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Size = New System.Drawing.Size(159, 26)
        Me.txtBalance.TabIndex = 28
        '
        'txttotalcreditors
        '
        Me.txttotalcreditors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txttotalcreditors.Location = New System.Drawing.Point(324, 511)
        Me.txttotalcreditors.Name = "txttotalcreditors"
        Me.txttotalcreditors.ReadOnly = True
        Me.txttotalcreditors.Size = New System.Drawing.Size(156, 26)
        Me.txttotalcreditors.TabIndex = 105
        '
        'txtname
        '
        Me.txtname.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtname.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtname.Location = New System.Drawing.Point(54, 32)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(367, 26)
        Me.txtname.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(277, 514)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 18)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Total :"
        '
        'cboCD
        '
        Me.cboCD.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCD.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCD.FormattingEnabled = True
        Me.cboCD.Items.AddRange(New Object() {"Debtor", "Creditor"})
        Me.cboCD.Location = New System.Drawing.Point(199, 5)
        Me.cboCD.Name = "cboCD"
        Me.cboCD.Size = New System.Drawing.Size(216, 26)
        Me.cboCD.TabIndex = 91
        '
        'txttotaldebtors
        '
        Me.txttotaldebtors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txttotaldebtors.Location = New System.Drawing.Point(807, 511)
        Me.txttotaldebtors.Name = "txttotaldebtors"
        Me.txttotaldebtors.ReadOnly = True
        Me.txttotaldebtors.Size = New System.Drawing.Size(156, 26)
        Me.txttotaldebtors.TabIndex = 103
        '
        'bnEnter
        '
        Me.bnEnter.BackColor = System.Drawing.Color.Transparent
        Me.bnEnter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bnEnter.Location = New System.Drawing.Point(679, 60)
        Me.bnEnter.Name = "bnEnter"
        Me.bnEnter.Size = New System.Drawing.Size(63, 27)
        Me.bnEnter.TabIndex = 92
        Me.bnEnter.Text = "Submit"
        Me.bnEnter.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(760, 514)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 18)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Total :"
        '
        'btnmodify
        '
        Me.btnmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodify.Location = New System.Drawing.Point(742, 60)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(65, 27)
        Me.btnmodify.TabIndex = 93
        Me.btnmodify.Text = "Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'btnprintcreditors
        '
        Me.btnprintcreditors.BackgroundImage = CType(resources.GetObject("btnprintcreditors.BackgroundImage"), System.Drawing.Image)
        Me.btnprintcreditors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnprintcreditors.Location = New System.Drawing.Point(562, 512)
        Me.btnprintcreditors.Name = "btnprintcreditors"
        Me.btnprintcreditors.Size = New System.Drawing.Size(123, 23)
        Me.btnprintcreditors.TabIndex = 101
        Me.btnprintcreditors.Text = "Print Debtors"
        Me.btnprintcreditors.UseVisualStyleBackColor = False
        '
        'btnclear
        '
        Me.btnclear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnclear.Location = New System.Drawing.Point(807, 60)
        Me.btnclear.Name = "btnclear"
        Me.btnclear.Size = New System.Drawing.Size(126, 27)
        Me.btnclear.TabIndex = 94
        Me.btnclear.Text = "Refresh/Get List"
        Me.btnclear.UseVisualStyleBackColor = True
        '
        'btnprintdebitors
        '
        Me.btnprintdebitors.BackgroundImage = CType(resources.GetObject("btnprintdebitors.BackgroundImage"), System.Drawing.Image)
        Me.btnprintdebitors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnprintdebitors.Location = New System.Drawing.Point(6, 511)
        Me.btnprintdebitors.Name = "btnprintdebitors"
        Me.btnprintdebitors.Size = New System.Drawing.Size(129, 23)
        Me.btnprintdebitors.TabIndex = 100
        Me.btnprintdebitors.Text = "Print Creditors"
        Me.btnprintdebitors.UseVisualStyleBackColor = False
        '
        'dgvdebitor
        '
        Me.dgvdebitor.BackgroundColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgvdebitor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvdebitor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colselect, Me.colname, Me.colbalance, Me.colslno, Me.colbtnSetlimit, Me.colLimit})
        Me.dgvdebitor.Location = New System.Drawing.Point(0, 132)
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
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colbalance.DefaultCellStyle = DataGridViewCellStyle1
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
        'dgvcreditor
        '
        Me.dgvcreditor.BackgroundColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgvcreditor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvcreditor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colselect1, Me.colName1, Me.colBalance1, Me.colslno1, Me.colBtnDetails, Me.colbtnSetlimit1, Me.colLimit1})
        Me.dgvcreditor.Location = New System.Drawing.Point(482, 132)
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
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colBalance1.DefaultCellStyle = DataGridViewCellStyle3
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(486, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 18)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "Debtors"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(4, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 18)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "Creditors"
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle5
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
        'sundrydetailsOld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(986, 536)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "sundrydetailsOld"
        Me.Text = ":: :: :: :: SUNDRY DEBITORS/CREDITORS :: :: :: ::"
        Me.Panel2.ResumeLayout(False)
        Me.btnprt.ResumeLayout(False)
        Me.btnprt.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvdebitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvcreditor, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents btnprt As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Btnprnt As System.Windows.Forms.Button
    Friend WithEvents Btnprnt1 As System.Windows.Forms.Button

End Class
