<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class engineermaster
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(engineermaster))
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtdesignation = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colbtnSelect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.mecode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcomn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpDateofjoining = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.cmbcode = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtItemGroup = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.bntClear = New System.Windows.Forms.Button()
        Me.bntDelete = New System.Windows.Forms.Button()
        Me.bntModify = New System.Windows.Forms.Button()
        Me.bntAdd = New System.Windows.Forms.Button()
        Me.ProgressBackgroundForOnline1 = New evleto.ProgressBackgroundForOnline()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn4.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 95
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn3.HeaderText = "Date Of Joining"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 94
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 178)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 17)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "Designation :"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Mobile"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 94
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(51, 151)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 17)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "Phone :"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 95
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.HeaderText = "Engineer"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 94
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(5, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(168, 24)
        Me.Label13.TabIndex = 63
        Me.Label13.Text = "Staff Details Entry"
        '
        'txtdesignation
        '
        Me.txtdesignation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtdesignation.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdesignation.FormattingEnabled = True
        Me.txtdesignation.Items.AddRange(New Object() {"Sales Executive", "Service Engineer"})
        Me.txtdesignation.Location = New System.Drawing.Point(110, 174)
        Me.txtdesignation.Margin = New System.Windows.Forms.Padding(5)
        Me.txtdesignation.Name = "txtdesignation"
        Me.txtdesignation.Size = New System.Drawing.Size(169, 25)
        Me.txtdesignation.TabIndex = 84
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'dgv
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnSelect, Me.mecode, Me.colcomn, Me.colmodel, Me.col, Me.colpp, Me.coltax})
        Me.dgv.Location = New System.Drawing.Point(5, 204)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(885, 309)
        Me.dgv.TabIndex = 83
        '
        'colbtnSelect
        '
        Me.colbtnSelect.DataPropertyName = "colbtnSelect"
        Me.colbtnSelect.HeaderText = ""
        Me.colbtnSelect.Name = "colbtnSelect"
        Me.colbtnSelect.ReadOnly = True
        Me.colbtnSelect.Text = "Select"
        Me.colbtnSelect.UseColumnTextForButtonValue = True
        Me.colbtnSelect.Width = 75
        '
        'mecode
        '
        Me.mecode.HeaderText = "Code"
        Me.mecode.Name = "mecode"
        Me.mecode.ReadOnly = True
        Me.mecode.Visible = False
        Me.mecode.Width = 80
        '
        'colcomn
        '
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colcomn.DefaultCellStyle = DataGridViewCellStyle5
        Me.colcomn.HeaderText = "Name"
        Me.colcomn.Name = "colcomn"
        Me.colcomn.ReadOnly = True
        Me.colcomn.Width = 160
        '
        'colmodel
        '
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colmodel.DefaultCellStyle = DataGridViewCellStyle6
        Me.colmodel.HeaderText = "Date of Join"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        Me.colmodel.Width = 125
        '
        'col
        '
        Me.col.HeaderText = "Address"
        Me.col.Name = "col"
        Me.col.ReadOnly = True
        Me.col.Width = 250
        '
        'colpp
        '
        Me.colpp.HeaderText = "Phone"
        Me.colpp.Name = "colpp"
        Me.colpp.ReadOnly = True
        Me.colpp.Width = 120
        '
        'coltax
        '
        Me.coltax.HeaderText = "Designation"
        Me.coltax.Name = "coltax"
        Me.coltax.ReadOnly = True
        Me.coltax.Width = 150
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Engineer Code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 93
        '
        'txtphone
        '
        Me.txtphone.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtphone.Location = New System.Drawing.Point(111, 147)
        Me.txtphone.Margin = New System.Windows.Forms.Padding(5)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(169, 25)
        Me.txtphone.TabIndex = 69
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Designation"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 82
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(42, 123)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "Address :"
        '
        'dtpDateofjoining
        '
        Me.dtpDateofjoining.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDateofjoining.Location = New System.Drawing.Point(110, 92)
        Me.dtpDateofjoining.Margin = New System.Windows.Forms.Padding(5)
        Me.dtpDateofjoining.Name = "dtpDateofjoining"
        Me.dtpDateofjoining.Size = New System.Drawing.Size(110, 25)
        Me.dtpDateofjoining.TabIndex = 66
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1, 94)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 17)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Date of Joining :"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(109, 64)
        Me.txtName.Margin = New System.Windows.Forms.Padding(5)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(171, 25)
        Me.txtName.TabIndex = 64
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(54, 68)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 17)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Name :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(61, 40)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Code :"
        '
        'txtaddress
        '
        Me.txtaddress.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaddress.Location = New System.Drawing.Point(111, 119)
        Me.txtaddress.Margin = New System.Windows.Forms.Padding(5)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(168, 25)
        Me.txtaddress.TabIndex = 85
        '
        'cmbcode
        '
        Me.cmbcode.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcode.Location = New System.Drawing.Point(108, 37)
        Me.cmbcode.Margin = New System.Windows.Forms.Padding(5)
        Me.cmbcode.Name = "cmbcode"
        Me.cmbcode.ReadOnly = True
        Me.cmbcode.Size = New System.Drawing.Size(65, 25)
        Me.cmbcode.TabIndex = 86
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(6, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 19)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Search By Name"
        '
        'txtItemGroup
        '
        Me.txtItemGroup.Location = New System.Drawing.Point(10, 43)
        Me.txtItemGroup.Name = "txtItemGroup"
        Me.txtItemGroup.Size = New System.Drawing.Size(299, 26)
        Me.txtItemGroup.TabIndex = 39
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtItemGroup)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(522, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(318, 75)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Searching Index"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(519, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(363, 15)
        Me.Label16.TabIndex = 101
        Me.Label16.Text = "* Click Select Button corresponding to the record to Modify/Remove"
        '
        'bntClear
        '
        Me.bntClear.BackgroundImage = CType(resources.GetObject("bntClear.BackgroundImage"), System.Drawing.Image)
        Me.bntClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntClear.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntClear.Location = New System.Drawing.Point(488, 176)
        Me.bntClear.Margin = New System.Windows.Forms.Padding(5)
        Me.bntClear.Name = "bntClear"
        Me.bntClear.Size = New System.Drawing.Size(67, 24)
        Me.bntClear.TabIndex = 79
        Me.bntClear.Text = "Refresh"
        Me.bntClear.UseVisualStyleBackColor = True
        '
        'bntDelete
        '
        Me.bntDelete.BackgroundImage = CType(resources.GetObject("bntDelete.BackgroundImage"), System.Drawing.Image)
        Me.bntDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntDelete.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntDelete.Location = New System.Drawing.Point(421, 175)
        Me.bntDelete.Margin = New System.Windows.Forms.Padding(5)
        Me.bntDelete.Name = "bntDelete"
        Me.bntDelete.Size = New System.Drawing.Size(67, 25)
        Me.bntDelete.TabIndex = 77
        Me.bntDelete.Text = "Remove"
        Me.bntDelete.UseVisualStyleBackColor = True
        '
        'bntModify
        '
        Me.bntModify.BackgroundImage = CType(resources.GetObject("bntModify.BackgroundImage"), System.Drawing.Image)
        Me.bntModify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntModify.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntModify.Location = New System.Drawing.Point(355, 175)
        Me.bntModify.Margin = New System.Windows.Forms.Padding(5)
        Me.bntModify.Name = "bntModify"
        Me.bntModify.Size = New System.Drawing.Size(67, 24)
        Me.bntModify.TabIndex = 81
        Me.bntModify.Text = "Modify"
        Me.bntModify.UseVisualStyleBackColor = True
        '
        'bntAdd
        '
        Me.bntAdd.BackgroundImage = CType(resources.GetObject("bntAdd.BackgroundImage"), System.Drawing.Image)
        Me.bntAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntAdd.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntAdd.Location = New System.Drawing.Point(289, 175)
        Me.bntAdd.Margin = New System.Windows.Forms.Padding(5)
        Me.bntAdd.Name = "bntAdd"
        Me.bntAdd.Size = New System.Drawing.Size(67, 25)
        Me.bntAdd.TabIndex = 76
        Me.bntAdd.Text = "Enter"
        Me.bntAdd.UseVisualStyleBackColor = True
        '
        'ProgressBackgroundForOnline1
        '
        Me.ProgressBackgroundForOnline1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBackgroundForOnline1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBackgroundForOnline1.ComplaintRecords = False
        Me.ProgressBackgroundForOnline1.customerrecords = False
        Me.ProgressBackgroundForOnline1.EnggStock = False
        Me.ProgressBackgroundForOnline1.Font = New System.Drawing.Font("Californian FB", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBackgroundForOnline1.Location = New System.Drawing.Point(5, 519)
        Me.ProgressBackgroundForOnline1.MachineHistory = False
        Me.ProgressBackgroundForOnline1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ProgressBackgroundForOnline1.Name = "ProgressBackgroundForOnline1"
        Me.ProgressBackgroundForOnline1.OnelineTable1 = ""
        Me.ProgressBackgroundForOnline1.OnelineTable10 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable11 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable12 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable13 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable14 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable15 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable16 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable17 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable18 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable2 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable3 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable4 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable5 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable6 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable7 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable8 = Nothing
        Me.ProgressBackgroundForOnline1.OnelineTable9 = Nothing
        Me.ProgressBackgroundForOnline1.ServiceDetails = False
        Me.ProgressBackgroundForOnline1.ServiceEngineer = False
        Me.ProgressBackgroundForOnline1.ServiceMaster = False
        Me.ProgressBackgroundForOnline1.ServiceSpares = False
        Me.ProgressBackgroundForOnline1.Size = New System.Drawing.Size(885, 18)
        Me.ProgressBackgroundForOnline1.StampingDetails = False
        Me.ProgressBackgroundForOnline1.TabIndex = 102
        '
        'engineermaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(892, 549)
        Me.Controls.Add(Me.ProgressBackgroundForOnline1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmbcode)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtdesignation)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.txtphone)
        Me.Controls.Add(Me.bntClear)
        Me.Controls.Add(Me.bntDelete)
        Me.Controls.Add(Me.bntModify)
        Me.Controls.Add(Me.bntAdd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpDateofjoining)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "engineermaster"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtdesignation As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents bntClear As System.Windows.Forms.Button
    Friend WithEvents bntDelete As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bntModify As System.Windows.Forms.Button
    Friend WithEvents bntAdd As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpDateofjoining As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents cmbcode As System.Windows.Forms.TextBox
    Friend WithEvents colbtnSelect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents mecode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcomn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtItemGroup As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ProgressBackgroundForOnline1 As evleto.ProgressBackgroundForOnline
End Class
