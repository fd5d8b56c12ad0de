Partial Class gstBilltaxrepo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btncompo = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.btnclear = New System.Windows.Forms.Button()
        Me.cmbinvty = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnpri1 = New System.Windows.Forms.Button()
        Me.cmbstate = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbTin = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnPrintNew = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.cmbSubcat = New System.Windows.Forms.ComboBox()
        Me.cmbItem = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbCompany = New System.Windows.Forms.ComboBox()
        Me.cmbCat = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.cmbDist = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbForm = New System.Windows.Forms.ComboBox()
        Me.lblForm = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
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
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpno1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltin1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coldis1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coladd1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colstate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colgst1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmac1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colhsn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltaxa1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcgst2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcgstamt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSGST2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsgstamt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coligst1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coligstamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colitemcess = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltaxam1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colnet1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coldis2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colfri1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcess1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpno4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltype1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dgv = New System.Windows.Forms.DataGridView()
        Me.colSlNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDistributer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colstate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaxable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIGST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaxAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNetAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDiscount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFright = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcess = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltype = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.btncompo)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.btnclear)
        Me.GroupBox1.Controls.Add(Me.cmbinvty)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.btnpri1)
        Me.GroupBox1.Controls.Add(Me.cmbstate)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmbTin)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnPrintNew)
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.cmbSubcat)
        Me.GroupBox1.Controls.Add(Me.cmbItem)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmbCompany)
        Me.GroupBox1.Controls.Add(Me.cmbCat)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.cmbDist)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dtTo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtfrom)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 7)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(871, 109)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(571, 81)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(69, 23)
        Me.Button1.TabIndex = 158
        Me.Button1.Text = "Ex Print"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btncompo
        '
        Me.btncompo.Location = New System.Drawing.Point(754, 56)
        Me.btncompo.Margin = New System.Windows.Forms.Padding(4)
        Me.btncompo.Name = "btncompo"
        Me.btncompo.Size = New System.Drawing.Size(109, 27)
        Me.btncompo.TabIndex = 157
        Me.btncompo.Text = "Compound Tax"
        Me.btncompo.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(492, 62)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(79, 21)
        Me.CheckBox1.TabIndex = 156
        Me.CheckBox1.Text = "Detailed"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'btnclear
        '
        Me.btnclear.Location = New System.Drawing.Point(698, 56)
        Me.btnclear.Margin = New System.Windows.Forms.Padding(4)
        Me.btnclear.Name = "btnclear"
        Me.btnclear.Size = New System.Drawing.Size(58, 27)
        Me.btnclear.TabIndex = 9
        Me.btnclear.Text = "Clear"
        Me.btnclear.UseVisualStyleBackColor = True
        '
        'cmbinvty
        '
        Me.cmbinvty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbinvty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbinvty.FormattingEnabled = True
        Me.cmbinvty.Items.AddRange(New Object() {"< All>", "B2B", "B2C"})
        Me.cmbinvty.Location = New System.Drawing.Point(276, 62)
        Me.cmbinvty.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbinvty.Name = "cmbinvty"
        Me.cmbinvty.Size = New System.Drawing.Size(172, 25)
        Me.cmbinvty.TabIndex = 154
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(207, 62)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 17)
        Me.Label10.TabIndex = 155
        Me.Label10.Text = "INV Type :"
        '
        'btnpri1
        '
        Me.btnpri1.Location = New System.Drawing.Point(640, 56)
        Me.btnpri1.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.btnpri1.Name = "btnpri1"
        Me.btnpri1.Size = New System.Drawing.Size(58, 27)
        Me.btnpri1.TabIndex = 152
        Me.btnpri1.Text = "Print"
        Me.btnpri1.UseVisualStyleBackColor = True
        Me.btnpri1.Visible = False
        '
        'cmbstate
        '
        Me.cmbstate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbstate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate.Enabled = False
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(692, 26)
        Me.cmbstate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(171, 25)
        Me.cmbstate.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(649, 29)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 17)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "State :"
        '
        'cmbTin
        '
        Me.cmbTin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbTin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTin.FormattingEnabled = True
        Me.cmbTin.Items.AddRange(New Object() {"< All>", "Intra State", "Inter State"})
        Me.cmbTin.Location = New System.Drawing.Point(492, 26)
        Me.cmbTin.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTin.Name = "cmbTin"
        Me.cmbTin.Size = New System.Drawing.Size(140, 25)
        Me.cmbTin.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(447, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 17)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Type :"
        '
        'btnPrintNew
        '
        Me.btnPrintNew.Location = New System.Drawing.Point(640, 56)
        Me.btnPrintNew.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrintNew.Name = "btnPrintNew"
        Me.btnPrintNew.Size = New System.Drawing.Size(55, 27)
        Me.btnPrintNew.TabIndex = 20
        Me.btnPrintNew.Text = "&Print"
        Me.btnPrintNew.UseVisualStyleBackColor = True
        Me.btnPrintNew.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(845, 57)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(14, 28)
        Me.btnPrint.TabIndex = 19
        Me.btnPrint.Text = "&Excel"
        Me.btnPrint.UseVisualStyleBackColor = True
        Me.btnPrint.Visible = False
        '
        'cmbSubcat
        '
        Me.cmbSubcat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSubcat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSubcat.FormattingEnabled = True
        Me.cmbSubcat.Location = New System.Drawing.Point(989, 66)
        Me.cmbSubcat.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSubcat.Name = "cmbSubcat"
        Me.cmbSubcat.Size = New System.Drawing.Size(211, 25)
        Me.cmbSubcat.TabIndex = 7
        Me.cmbSubcat.Visible = False
        '
        'cmbItem
        '
        Me.cmbItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbItem.FormattingEnabled = True
        Me.cmbItem.Location = New System.Drawing.Point(989, 26)
        Me.cmbItem.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbItem.Name = "cmbItem"
        Me.cmbItem.Size = New System.Drawing.Size(211, 25)
        Me.cmbItem.TabIndex = 6
        Me.cmbItem.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(929, 28)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 17)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Item :"
        Me.Label8.Visible = False
        '
        'cmbCompany
        '
        Me.cmbCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCompany.FormattingEnabled = True
        Me.cmbCompany.Location = New System.Drawing.Point(989, 66)
        Me.cmbCompany.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCompany.Name = "cmbCompany"
        Me.cmbCompany.Size = New System.Drawing.Size(211, 25)
        Me.cmbCompany.TabIndex = 5
        Me.cmbCompany.Visible = False
        '
        'cmbCat
        '
        Me.cmbCat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCat.FormattingEnabled = True
        Me.cmbCat.Location = New System.Drawing.Point(989, 26)
        Me.cmbCat.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCat.Name = "cmbCat"
        Me.cmbCat.Size = New System.Drawing.Size(211, 25)
        Me.cmbCat.TabIndex = 4
        Me.cmbCat.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(893, 30)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Category :"
        Me.Label5.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(573, 56)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(67, 26)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'cmbDist
        '
        Me.cmbDist.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDist.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDist.FormattingEnabled = True
        Me.cmbDist.Location = New System.Drawing.Point(276, 22)
        Me.cmbDist.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDist.Name = "cmbDist"
        Me.cmbDist.Size = New System.Drawing.Size(172, 25)
        Me.cmbDist.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(207, 26)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Name :"
        '
        'dtTo
        '
        Me.dtTo.Location = New System.Drawing.Point(58, 56)
        Me.dtTo.Margin = New System.Windows.Forms.Padding(4)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(141, 25)
        Me.dtTo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 62)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To : "
        '
        'dtfrom
        '
        Me.dtfrom.Location = New System.Drawing.Point(58, 20)
        Me.dtfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.dtfrom.Name = "dtfrom"
        Me.dtfrom.Size = New System.Drawing.Size(141, 25)
        Me.dtfrom.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From : "
        '
        'cmbForm
        '
        Me.cmbForm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbForm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbForm.FormattingEnabled = True
        Me.cmbForm.Items.AddRange(New Object() {"< ALL>", "8", "8B", "8D", "8H"})
        Me.cmbForm.Location = New System.Drawing.Point(809, 193)
        Me.cmbForm.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbForm.Name = "cmbForm"
        Me.cmbForm.Size = New System.Drawing.Size(26, 25)
        Me.cmbForm.TabIndex = 25
        '
        'lblForm
        '
        Me.lblForm.AutoSize = True
        Me.lblForm.Location = New System.Drawing.Point(753, 193)
        Me.lblForm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblForm.Name = "lblForm"
        Me.lblForm.Size = New System.Drawing.Size(48, 17)
        Me.lblForm.TabIndex = 26
        Me.lblForm.Text = "Form :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(671, 210)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Company :"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(753, 226)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 17)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Subcategory :"
        Me.Label7.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(-7, 674)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(50, 17)
        Me.lblStatus.TabIndex = 9
        Me.lblStatus.Text = "Label9"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(-7, 638)
        Me.pb1.Margin = New System.Windows.Forms.Padding(4)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(1209, 32)
        Me.pb1.TabIndex = 8
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle45.Format = "d"
        DataGridViewCellStyle45.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle46.Format = "N2"
        DataGridViewCellStyle46.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle46
        Me.DataGridViewTextBoxColumn2.HeaderText = "PurchaseNo"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn3.HeaderText = "InvoiceNo"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Distributor"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Category"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle48.Format = "N2"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridViewTextBoxColumn6.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle49.Format = "N2"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn7.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle50.Format = "N2"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn8.HeaderText = "Subcategory"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle51.Format = "N2"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle51
        Me.DataGridViewTextBoxColumn9.HeaderText = "Batch"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle52.Format = "N2"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle52
        Me.DataGridViewTextBoxColumn10.HeaderText = "Qty"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle53.Format = "N2"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle53
        Me.DataGridViewTextBoxColumn11.HeaderText = "UnitPrice"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle54.Format = "N2"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle54
        Me.DataGridViewTextBoxColumn12.HeaderText = "Taxable"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 120
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle55.Format = "N2"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle55
        Me.DataGridViewTextBoxColumn13.HeaderText = "Tax%"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle56.Format = "N2"
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle56
        Me.DataGridViewTextBoxColumn14.HeaderText = "TaxAmt"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle57.Format = "N2"
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle57
        Me.DataGridViewTextBoxColumn15.HeaderText = "ItemDiscont"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle58.Format = "N2"
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle58
        Me.DataGridViewTextBoxColumn16.HeaderText = "DutyTax%"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 120
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle59.Format = "N2"
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle59
        Me.DataGridViewTextBoxColumn17.HeaderText = "DutyTax"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle60.Format = "N2"
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle60
        Me.DataGridViewTextBoxColumn18.HeaderText = "Freight"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle61.Format = "N2"
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle61
        Me.DataGridViewTextBoxColumn19.HeaderText = "Tot_Discount"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle62.Format = "N2"
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle62
        Me.DataGridViewTextBoxColumn20.HeaderText = "EdCess%"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle63.Format = "N2"
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle63
        Me.DataGridViewTextBoxColumn21.HeaderText = "EdCess"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'DataGridViewTextBoxColumn22
        '
        DataGridViewCellStyle64.Format = "N2"
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle64
        Me.DataGridViewTextBoxColumn22.HeaderText = "HedCess%"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewCellStyle65.Format = "N2"
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle65
        Me.DataGridViewTextBoxColumn23.HeaderText = "HedCess"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'DataGridViewTextBoxColumn24
        '
        DataGridViewCellStyle66.Format = "N2"
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle66
        Me.DataGridViewTextBoxColumn24.HeaderText = "Tot_Tax"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        '
        'DataGridViewTextBoxColumn25
        '
        DataGridViewCellStyle67.Format = "N2"
        DataGridViewCellStyle67.NullValue = Nothing
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle67
        Me.DataGridViewTextBoxColumn25.HeaderText = "RoundOff"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        '
        'DataGridViewTextBoxColumn26
        '
        DataGridViewCellStyle68.Format = "N2"
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle68
        Me.DataGridViewTextBoxColumn26.HeaderText = "Netvalue"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        '
        'DataGridViewTextBoxColumn28
        '
        DataGridViewCellStyle69.Format = "N2"
        DataGridViewCellStyle69.NullValue = Nothing
        Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle69
        Me.DataGridViewTextBoxColumn28.HeaderText = "RoundOff"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        '
        'DataGridViewTextBoxColumn31
        '
        DataGridViewCellStyle70.Format = "N2"
        DataGridViewCellStyle70.NullValue = Nothing
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle70
        Me.DataGridViewTextBoxColumn31.HeaderText = "Grand Total"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Width = 150
        '
        'DataGridViewTextBoxColumn32
        '
        DataGridViewCellStyle71.Format = "N2"
        Me.DataGridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle71
        Me.DataGridViewTextBoxColumn32.HeaderText = "Discount"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        '
        'DataGridViewTextBoxColumn33
        '
        DataGridViewCellStyle72.Format = "N2"
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle72
        Me.DataGridViewTextBoxColumn33.HeaderText = "Frieght"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        '
        'DataGridViewTextBoxColumn34
        '
        DataGridViewCellStyle73.Format = "N2"
        DataGridViewCellStyle73.NullValue = Nothing
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle73
        Me.DataGridViewTextBoxColumn34.HeaderText = "RoundOff"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        '
        'DataGridViewTextBoxColumn35
        '
        DataGridViewCellStyle74.Format = "N2"
        DataGridViewCellStyle74.NullValue = Nothing
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle74
        Me.DataGridViewTextBoxColumn35.HeaderText = "Grand Total"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Width = 150
        '
        'DataGridViewTextBoxColumn36
        '
        DataGridViewCellStyle75.Format = "N2"
        DataGridViewCellStyle75.NullValue = Nothing
        Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle75
        Me.DataGridViewTextBoxColumn36.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Width = 150
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        '
        'dgv1
        '
        Me.dgv1.BackgroundColor = System.Drawing.Color.Silver
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn41, Me.colpno1, Me.coltin1, Me.coldis1, Me.coladd1, Me.colstate, Me.colgst1, Me.colmac1, Me.colhsn2, Me.coltaxa1, Me.colcgst2, Me.colcgstamt1, Me.colSGST2, Me.colsgstamt1, Me.coligst1, Me.coligstamt, Me.colitemcess, Me.coltaxam1, Me.colnet1, Me.coldis2, Me.colfri1, Me.colcess1, Me.colpno4, Me.coltype1})
        Me.dgv1.Location = New System.Drawing.Point(3, 131)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.RowHeadersVisible = False
        Me.dgv1.Size = New System.Drawing.Size(881, 391)
        Me.dgv1.TabIndex = 157
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "SlNo"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "PNo"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colpno1
        '
        DataGridViewCellStyle76.Format = "D"
        DataGridViewCellStyle76.NullValue = Nothing
        Me.colpno1.DefaultCellStyle = DataGridViewCellStyle76
        Me.colpno1.HeaderText = "Date"
        Me.colpno1.Name = "colpno1"
        Me.colpno1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'coltin1
        '
        Me.coltin1.HeaderText = "Tin"
        Me.coltin1.Name = "coltin1"
        Me.coltin1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'coldis1
        '
        Me.coldis1.HeaderText = "Distributer"
        Me.coldis1.Name = "coldis1"
        Me.coldis1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'coladd1
        '
        Me.coladd1.HeaderText = "Address"
        Me.coladd1.Name = "coladd1"
        Me.coladd1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.coladd1.Width = 200
        '
        'colstate
        '
        Me.colstate.HeaderText = "State"
        Me.colstate.Name = "colstate"
        '
        'colgst1
        '
        Me.colgst1.HeaderText = "GST"
        Me.colgst1.Name = "colgst1"
        '
        'colmac1
        '
        Me.colmac1.HeaderText = "Machine"
        Me.colmac1.Name = "colmac1"
        '
        'colhsn2
        '
        Me.colhsn2.HeaderText = "HSN"
        Me.colhsn2.Name = "colhsn2"
        '
        'coltaxa1
        '
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle77.Format = "N2"
        Me.coltaxa1.DefaultCellStyle = DataGridViewCellStyle77
        Me.coltaxa1.HeaderText = "Taxable"
        Me.coltaxa1.Name = "coltaxa1"
        Me.coltaxa1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.coltaxa1.Width = 150
        '
        'colcgst2
        '
        Me.colcgst2.HeaderText = "CGST %"
        Me.colcgst2.Name = "colcgst2"
        '
        'colcgstamt1
        '
        Me.colcgstamt1.HeaderText = "CGST Amt"
        Me.colcgstamt1.Name = "colcgstamt1"
        '
        'colSGST2
        '
        Me.colSGST2.HeaderText = "SGST %"
        Me.colSGST2.Name = "colSGST2"
        '
        'colsgstamt1
        '
        Me.colsgstamt1.HeaderText = "SGST Amt"
        Me.colsgstamt1.Name = "colsgstamt1"
        '
        'coligst1
        '
        Me.coligst1.HeaderText = "IGST %"
        Me.coligst1.Name = "coligst1"
        '
        'coligstamt
        '
        Me.coligstamt.HeaderText = "IGST Amt"
        Me.coligstamt.Name = "coligstamt"
        '
        'colitemcess
        '
        Me.colitemcess.HeaderText = "Item_wise_cess"
        Me.colitemcess.Name = "colitemcess"
        '
        'coltaxam1
        '
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle78.Format = "N2"
        Me.coltaxam1.DefaultCellStyle = DataGridViewCellStyle78
        Me.coltaxam1.HeaderText = "TaxAmt"
        Me.coltaxam1.Name = "coltaxam1"
        Me.coltaxam1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colnet1
        '
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle79.Format = "N2"
        Me.colnet1.DefaultCellStyle = DataGridViewCellStyle79
        Me.colnet1.HeaderText = "NetAmount"
        Me.colnet1.Name = "colnet1"
        Me.colnet1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colnet1.Width = 150
        '
        'coldis2
        '
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle80.Format = "N2"
        Me.coldis2.DefaultCellStyle = DataGridViewCellStyle80
        Me.coldis2.HeaderText = "Discount"
        Me.coldis2.Name = "coldis2"
        Me.coldis2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.coldis2.Width = 150
        '
        'colfri1
        '
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle81.Format = "N2"
        Me.colfri1.DefaultCellStyle = DataGridViewCellStyle81
        Me.colfri1.HeaderText = "Freight"
        Me.colfri1.Name = "colfri1"
        Me.colfri1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colfri1.Width = 150
        '
        'colcess1
        '
        Me.colcess1.HeaderText = "Total_KFC"
        Me.colcess1.Name = "colcess1"
        '
        'colpno4
        '
        Me.colpno4.HeaderText = "PNO"
        Me.colpno4.Name = "colpno4"
        Me.colpno4.Visible = False
        '
        'coltype1
        '
        Me.coltype1.HeaderText = "Type"
        Me.coltype1.Name = "coltype1"
        '
        'Dgv
        '
        Me.Dgv.AllowUserToAddRows = False
        Me.Dgv.AllowUserToDeleteRows = False
        DataGridViewCellStyle82.BackColor = System.Drawing.Color.PowderBlue
        Me.Dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle82
        Me.Dgv.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.Dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSlNo, Me.colPNo, Me.colDate, Me.colTin, Me.colDistributer, Me.colAddress, Me.colstate1, Me.colGst, Me.colTaxable, Me.colCGST, Me.colSGST, Me.colIGST, Me.colTaxAmt, Me.colNetAmount, Me.colDiscount, Me.colFright, Me.colcess, Me.coltype})
        Me.Dgv.Location = New System.Drawing.Point(3, 159)
        Me.Dgv.Name = "Dgv"
        Me.Dgv.ReadOnly = True
        Me.Dgv.Size = New System.Drawing.Size(881, 363)
        Me.Dgv.TabIndex = 158
        '
        'colSlNo
        '
        Me.colSlNo.HeaderText = "SlNo"
        Me.colSlNo.Name = "colSlNo"
        Me.colSlNo.ReadOnly = True
        Me.colSlNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colPNo
        '
        Me.colPNo.HeaderText = "BNo"
        Me.colPNo.Name = "colPNo"
        Me.colPNo.ReadOnly = True
        Me.colPNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDate
        '
        DataGridViewCellStyle83.Format = "D"
        DataGridViewCellStyle83.NullValue = Nothing
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle83
        Me.colDate.HeaderText = "BillDate"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        Me.colDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colTin
        '
        Me.colTin.HeaderText = "Tin"
        Me.colTin.Name = "colTin"
        Me.colTin.ReadOnly = True
        Me.colTin.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDistributer
        '
        Me.colDistributer.HeaderText = "Distributer"
        Me.colDistributer.Name = "colDistributer"
        Me.colDistributer.ReadOnly = True
        Me.colDistributer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colAddress
        '
        Me.colAddress.HeaderText = "Address"
        Me.colAddress.Name = "colAddress"
        Me.colAddress.ReadOnly = True
        Me.colAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAddress.Width = 200
        '
        'colstate1
        '
        Me.colstate1.HeaderText = "State"
        Me.colstate1.Name = "colstate1"
        Me.colstate1.ReadOnly = True
        '
        'colGst
        '
        Me.colGst.HeaderText = "GSTIN"
        Me.colGst.Name = "colGst"
        Me.colGst.ReadOnly = True
        '
        'colTaxable
        '
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle84.Format = "N2"
        Me.colTaxable.DefaultCellStyle = DataGridViewCellStyle84
        Me.colTaxable.HeaderText = "Taxable"
        Me.colTaxable.Name = "colTaxable"
        Me.colTaxable.ReadOnly = True
        Me.colTaxable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTaxable.Width = 150
        '
        'colCGST
        '
        Me.colCGST.HeaderText = "CGST"
        Me.colCGST.Name = "colCGST"
        Me.colCGST.ReadOnly = True
        '
        'colSGST
        '
        Me.colSGST.HeaderText = "SGST"
        Me.colSGST.Name = "colSGST"
        Me.colSGST.ReadOnly = True
        '
        'colIGST
        '
        Me.colIGST.HeaderText = "IGST"
        Me.colIGST.Name = "colIGST"
        Me.colIGST.ReadOnly = True
        '
        'colTaxAmt
        '
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle85.Format = "N2"
        Me.colTaxAmt.DefaultCellStyle = DataGridViewCellStyle85
        Me.colTaxAmt.HeaderText = "TaxAmt"
        Me.colTaxAmt.Name = "colTaxAmt"
        Me.colTaxAmt.ReadOnly = True
        Me.colTaxAmt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colNetAmount
        '
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle86.Format = "N2"
        Me.colNetAmount.DefaultCellStyle = DataGridViewCellStyle86
        Me.colNetAmount.HeaderText = "NetAmount"
        Me.colNetAmount.Name = "colNetAmount"
        Me.colNetAmount.ReadOnly = True
        Me.colNetAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colNetAmount.Width = 150
        '
        'colDiscount
        '
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle87.Format = "N2"
        Me.colDiscount.DefaultCellStyle = DataGridViewCellStyle87
        Me.colDiscount.HeaderText = "Discount"
        Me.colDiscount.Name = "colDiscount"
        Me.colDiscount.ReadOnly = True
        Me.colDiscount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDiscount.Width = 150
        '
        'colFright
        '
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle88.Format = "N2"
        Me.colFright.DefaultCellStyle = DataGridViewCellStyle88
        Me.colFright.HeaderText = "Freight"
        Me.colFright.Name = "colFright"
        Me.colFright.ReadOnly = True
        Me.colFright.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFright.Width = 150
        '
        'colcess
        '
        Me.colcess.HeaderText = "KFC"
        Me.colcess.Name = "colcess"
        Me.colcess.ReadOnly = True
        '
        'coltype
        '
        Me.coltype.HeaderText = "Type"
        Me.coltype.Name = "coltype"
        Me.coltype.ReadOnly = True
        Me.coltype.Visible = False
        '
        'gstBilltaxrepo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(885, 534)
        Me.Controls.Add(Me.Dgv)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbForm)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblForm)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "gstBilltaxrepo"
        Me.Text = "gstBilltaxrepo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
