<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AmcVisitingEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgviewmachine = New System.Windows.Forms.DataGridView()
        Me.colbtnSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colcustc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colph = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamcdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwithspare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTodate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.txtMachine = New System.Windows.Forms.TextBox()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.txtslno = New System.Windows.Forms.TextBox()
        Me.dtpVdate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtsearchCust = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnloadAll = New System.Windows.Forms.Button()
        Me.txtSearchSlno = New System.Windows.Forms.TextBox()
        Me.txtSearchMachine = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colbtnRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colCustomer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmeslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPurpose = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbltodate = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblcount = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.lblid = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbSearch = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtPurpose = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboengineer = New System.Windows.Forms.ComboBox()
        Me.btnRemove = New System.Windows.Forms.Button()
        CType(Me.dgviewmachine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgviewmachine
        '
        Me.dgviewmachine.AllowUserToAddRows = False
        Me.dgviewmachine.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        Me.dgviewmachine.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgviewmachine.BackgroundColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgviewmachine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewmachine.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnSelect, Me.colcustc, Me.colcname, Me.colph, Me.colComany, Me.colmodel, Me.colslno, Me.colamcdate, Me.colwithspare, Me.colamt, Me.colTodate})
        Me.dgviewmachine.Location = New System.Drawing.Point(9, 65)
        Me.dgviewmachine.Margin = New System.Windows.Forms.Padding(2)
        Me.dgviewmachine.Name = "dgviewmachine"
        Me.dgviewmachine.RowHeadersVisible = False
        Me.dgviewmachine.Size = New System.Drawing.Size(980, 202)
        Me.dgviewmachine.TabIndex = 3
        '
        'colbtnSelect
        '
        Me.colbtnSelect.HeaderText = ""
        Me.colbtnSelect.Name = "colbtnSelect"
        '
        'colcustc
        '
        Me.colcustc.FillWeight = 0.01043854!
        Me.colcustc.HeaderText = "Customer "
        Me.colcustc.Name = "colcustc"
        Me.colcustc.ReadOnly = True
        Me.colcustc.Width = 250
        '
        'colcname
        '
        Me.colcname.FillWeight = 0.0504949!
        Me.colcname.HeaderText = "Place"
        Me.colcname.Name = "colcname"
        Me.colcname.ReadOnly = True
        Me.colcname.Width = 220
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
        'colamcdate
        '
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colamcdate.DefaultCellStyle = DataGridViewCellStyle6
        Me.colamcdate.HeaderText = "Amc Date"
        Me.colamcdate.Name = "colamcdate"
        Me.colamcdate.ReadOnly = True
        '
        'colwithspare
        '
        Me.colwithspare.HeaderText = "WithSpare"
        Me.colwithspare.Name = "colwithspare"
        Me.colwithspare.ReadOnly = True
        '
        'colamt
        '
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colamt.DefaultCellStyle = DataGridViewCellStyle7
        Me.colamt.HeaderText = "Amt"
        Me.colamt.Name = "colamt"
        Me.colamt.ReadOnly = True
        '
        'colTodate
        '
        Me.colTodate.HeaderText = "ToDate"
        Me.colTodate.Name = "colTodate"
        Me.colTodate.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Customer"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(139, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Make"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(262, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Model"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(428, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 18)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "M/C Sl.No"
        Me.Label4.Visible = False
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(51, 181)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.ReadOnly = True
        Me.txtCustomer.Size = New System.Drawing.Size(130, 26)
        Me.txtCustomer.TabIndex = 8
        Me.txtCustomer.Visible = False
        '
        'txtMachine
        '
        Me.txtMachine.Location = New System.Drawing.Point(142, 161)
        Me.txtMachine.Name = "txtMachine"
        Me.txtMachine.ReadOnly = True
        Me.txtMachine.Size = New System.Drawing.Size(137, 26)
        Me.txtMachine.TabIndex = 9
        Me.txtMachine.Visible = False
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(277, 181)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.ReadOnly = True
        Me.txtModel.Size = New System.Drawing.Size(150, 26)
        Me.txtModel.TabIndex = 10
        Me.txtModel.Visible = False
        '
        'txtslno
        '
        Me.txtslno.Location = New System.Drawing.Point(431, 181)
        Me.txtslno.Name = "txtslno"
        Me.txtslno.ReadOnly = True
        Me.txtslno.Size = New System.Drawing.Size(96, 26)
        Me.txtslno.TabIndex = 11
        Me.txtslno.Visible = False
        '
        'dtpVdate
        '
        Me.dtpVdate.Location = New System.Drawing.Point(167, 274)
        Me.dtpVdate.Name = "dtpVdate"
        Me.dtpVdate.Size = New System.Drawing.Size(107, 26)
        Me.dtpVdate.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(120, 277)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 18)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Date:"
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(767, 274)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(67, 26)
        Me.btnSubmit.TabIndex = 16
        Me.btnSubmit.Text = "&Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtsearchCust)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.btnloadAll)
        Me.GroupBox1.Controls.Add(Me.txtSearchSlno)
        Me.GroupBox1.Controls.Add(Me.txtSearchMachine)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(327, 60)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Here"
        '
        'txtsearchCust
        '
        Me.txtsearchCust.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtsearchCust.FormattingEnabled = True
        Me.txtsearchCust.Location = New System.Drawing.Point(80, 23)
        Me.txtsearchCust.Name = "txtsearchCust"
        Me.txtsearchCust.Size = New System.Drawing.Size(233, 26)
        Me.txtsearchCust.TabIndex = 207
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(612, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 18)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "M/C Sl.No"
        Me.Label7.Visible = False
        '
        'btnloadAll
        '
        Me.btnloadAll.Location = New System.Drawing.Point(880, 24)
        Me.btnloadAll.Name = "btnloadAll"
        Me.btnloadAll.Size = New System.Drawing.Size(67, 23)
        Me.btnloadAll.TabIndex = 18
        Me.btnloadAll.Text = "LoadAll"
        Me.btnloadAll.UseVisualStyleBackColor = True
        Me.btnloadAll.Visible = False
        '
        'txtSearchSlno
        '
        Me.txtSearchSlno.Location = New System.Drawing.Point(680, 25)
        Me.txtSearchSlno.Name = "txtSearchSlno"
        Me.txtSearchSlno.Size = New System.Drawing.Size(194, 26)
        Me.txtSearchSlno.TabIndex = 14
        Me.txtSearchSlno.Visible = False
        '
        'txtSearchMachine
        '
        Me.txtSearchMachine.Location = New System.Drawing.Point(375, 23)
        Me.txtSearchMachine.Name = "txtSearchMachine"
        Me.txtSearchMachine.Size = New System.Drawing.Size(231, 26)
        Me.txtSearchMachine.TabIndex = 13
        Me.txtSearchMachine.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(327, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 18)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Make"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 18)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Customer"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnRemove, Me.colCustomer, Me.colCompany, Me.colModel1, Me.colmeslno, Me.colDate, Me.ColPurpose, Me.colId})
        Me.dgv.Location = New System.Drawing.Point(9, 314)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(980, 258)
        Me.dgv.TabIndex = 18
        '
        'colbtnRemove
        '
        Me.colbtnRemove.HeaderText = ""
        Me.colbtnRemove.Name = "colbtnRemove"
        Me.colbtnRemove.ReadOnly = True
        Me.colbtnRemove.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colbtnRemove.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colbtnRemove.Text = "Remve"
        Me.colbtnRemove.UseColumnTextForButtonValue = True
        Me.colbtnRemove.Visible = False
        Me.colbtnRemove.Width = 60
        '
        'colCustomer
        '
        Me.colCustomer.HeaderText = "Customer"
        Me.colCustomer.Name = "colCustomer"
        Me.colCustomer.ReadOnly = True
        Me.colCustomer.Width = 150
        '
        'colCompany
        '
        Me.colCompany.HeaderText = "Make"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.ReadOnly = True
        Me.colCompany.Width = 170
        '
        'colModel1
        '
        Me.colModel1.HeaderText = "Model"
        Me.colModel1.Name = "colModel1"
        Me.colModel1.ReadOnly = True
        Me.colModel1.Width = 170
        '
        'colmeslno
        '
        Me.colmeslno.HeaderText = "Slno"
        Me.colmeslno.Name = "colmeslno"
        Me.colmeslno.ReadOnly = True
        Me.colmeslno.Width = 150
        '
        'colDate
        '
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle8
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        Me.colDate.Width = 105
        '
        'ColPurpose
        '
        Me.ColPurpose.HeaderText = "Purpose"
        Me.ColPurpose.Name = "ColPurpose"
        Me.ColPurpose.ReadOnly = True
        Me.ColPurpose.Width = 300
        '
        'colId
        '
        Me.colId.HeaderText = "Id"
        Me.colId.Name = "colId"
        Me.colId.ReadOnly = True
        Me.colId.Visible = False
        '
        'lbltodate
        '
        Me.lbltodate.AutoSize = True
        Me.lbltodate.Location = New System.Drawing.Point(315, 169)
        Me.lbltodate.Name = "lbltodate"
        Me.lbltodate.Size = New System.Drawing.Size(58, 18)
        Me.lbltodate.TabIndex = 19
        Me.lbltodate.Text = "Label10"
        Me.lbltodate.Visible = False
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(533, 189)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(58, 18)
        Me.lblFrom.TabIndex = 20
        Me.lblFrom.Text = "Label10"
        Me.lblFrom.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(480, 584)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(211, 18)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Total Number of Time Visited"
        '
        'lblcount
        '
        Me.lblcount.AutoSize = True
        Me.lblcount.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcount.Location = New System.Drawing.Point(697, 584)
        Me.lblcount.Name = "lblcount"
        Me.lblcount.Size = New System.Drawing.Size(17, 18)
        Me.lblcount.TabIndex = 22
        Me.lblcount.Text = "0"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(914, 273)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 26)
        Me.btnRefresh.TabIndex = 24
        Me.btnRefresh.Text = "Re&fresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'lblid
        '
        Me.lblid.Location = New System.Drawing.Point(43, 272)
        Me.lblid.Name = "lblid"
        Me.lblid.ReadOnly = True
        Me.lblid.Size = New System.Drawing.Size(71, 26)
        Me.lblid.TabIndex = 207
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 277)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 18)
        Me.Label11.TabIndex = 208
        Me.Label11.Text = "No:"
        '
        'cmbSearch
        '
        Me.cmbSearch.FormattingEnabled = True
        Me.cmbSearch.Location = New System.Drawing.Point(43, 272)
        Me.cmbSearch.Name = "cmbSearch"
        Me.cmbSearch.Size = New System.Drawing.Size(71, 26)
        Me.cmbSearch.TabIndex = 231
        Me.cmbSearch.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(15, 584)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(264, 18)
        Me.Label12.TabIndex = 235
        Me.Label12.Text = "Ctrl+F -For Find Prv. Amc Visiting Entries"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel1.Controls.Add(Me.txtPurpose)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.cboengineer)
        Me.Panel1.Controls.Add(Me.cmbSearch)
        Me.Panel1.Controls.Add(Me.lblcount)
        Me.Panel1.Controls.Add(Me.btnRemove)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lblid)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblFrom)
        Me.Panel1.Controls.Add(Me.dtpVdate)
        Me.Panel1.Controls.Add(Me.lbltodate)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnSubmit)
        Me.Panel1.Controls.Add(Me.txtMachine)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCustomer)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(997, 610)
        Me.Panel1.TabIndex = 236
        '
        'txtPurpose
        '
        '
        '
        '
        Me.txtPurpose.Border.Class = "TextBoxBorder"
        Me.txtPurpose.Location = New System.Drawing.Point(494, 274)
        Me.txtPurpose.Name = "txtPurpose"
        Me.txtPurpose.Size = New System.Drawing.Size(267, 26)
        Me.txtPurpose.TabIndex = 239
        Me.txtPurpose.WatermarkText = "Enter the Purpose"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(280, 277)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 18)
        Me.Label13.TabIndex = 238
        Me.Label13.Text = "Engineer:"
        '
        'cboengineer
        '
        Me.cboengineer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboengineer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboengineer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboengineer.FormattingEnabled = True
        Me.cboengineer.Location = New System.Drawing.Point(350, 274)
        Me.cboengineer.Name = "cboengineer"
        Me.cboengineer.Size = New System.Drawing.Size(139, 26)
        Me.cboengineer.TabIndex = 237
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(837, 273)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 26)
        Me.btnRemove.TabIndex = 236
        Me.btnRemove.Text = "&Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'AmcVisitingEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(997, 610)
        Me.Controls.Add(Me.txtslno)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.dgviewmachine)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AmcVisitingEntry"
        Me.Text = "AmcVisitingEntry"
        CType(Me.dgviewmachine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgviewmachine As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCustomer As System.Windows.Forms.TextBox
    Friend WithEvents txtMachine As System.Windows.Forms.TextBox
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents txtslno As System.Windows.Forms.TextBox
    Friend WithEvents dtpVdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSearchSlno As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchMachine As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnloadAll As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents lbltodate As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblcount As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents colbtnSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colcustc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colph As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamcdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwithspare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTodate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtsearchCust As System.Windows.Forms.ComboBox
    Friend WithEvents lblid As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbSearch As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents colbtnRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colCustomer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmeslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPurpose As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPurpose As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboengineer As System.Windows.Forms.ComboBox
End Class
