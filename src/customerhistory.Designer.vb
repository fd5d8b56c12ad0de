<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class customerhistory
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtplace = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtphone = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtmodel = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtcompany = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtcapacity = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtsensitivity = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvstamping = New System.Windows.Forms.DataGridView
        Me.colstampdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.collmo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.collmoregion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colpanchayath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcertno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dgvamc = New System.Windows.Forms.DataGridView
        Me.colamcdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmcdateTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colwithspare = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cbomeslno = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.dgvservicedetails = New System.Windows.Forms.DataGridView
        Me.colcomplaintdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcomplaint = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colengineer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colservicedate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcharge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label15 = New System.Windows.Forms.Label
        Me.dgvsales = New System.Windows.Forms.DataGridView
        Me.colsaledate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colexecutive = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnmodify = New System.Windows.Forms.Button
        Me.txtmeslno = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnsearch = New System.Windows.Forms.Button
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.colbtnRemove = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colCustomer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colModel1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colmeslno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colENg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPurpose = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCustID = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.dgvstamping, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvamc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvservicedetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvsales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(6, 4)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(155, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Machine History"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(72, 38)
        Me.txtName.Margin = New System.Windows.Forms.Padding(5)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(254, 25)
        Me.txtName.TabIndex = 149
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 39)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 17)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "Name :"
        '
        'txtplace
        '
        Me.txtplace.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtplace.Location = New System.Drawing.Point(389, 38)
        Me.txtplace.Margin = New System.Windows.Forms.Padding(5)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.ReadOnly = True
        Me.txtplace.Size = New System.Drawing.Size(211, 25)
        Me.txtplace.TabIndex = 151
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(339, 42)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 17)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "Place :"
        '
        'txtphone
        '
        Me.txtphone.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtphone.Location = New System.Drawing.Point(663, 39)
        Me.txtphone.Margin = New System.Windows.Forms.Padding(5)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.ReadOnly = True
        Me.txtphone.Size = New System.Drawing.Size(147, 25)
        Me.txtphone.TabIndex = 153
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(605, 42)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "Phone :"
        '
        'txtmodel
        '
        Me.txtmodel.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmodel.Location = New System.Drawing.Point(399, 86)
        Me.txtmodel.Margin = New System.Windows.Forms.Padding(5)
        Me.txtmodel.Name = "txtmodel"
        Me.txtmodel.ReadOnly = True
        Me.txtmodel.Size = New System.Drawing.Size(115, 25)
        Me.txtmodel.TabIndex = 160
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(403, 67)
        Me.Label8.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 17)
        Me.Label8.TabIndex = 161
        Me.Label8.Text = "Model"
        '
        'txtcompany
        '
        Me.txtcompany.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcompany.Location = New System.Drawing.Point(242, 86)
        Me.txtcompany.Margin = New System.Windows.Forms.Padding(5)
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.ReadOnly = True
        Me.txtcompany.Size = New System.Drawing.Size(151, 25)
        Me.txtcompany.TabIndex = 158
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(244, 67)
        Me.Label9.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 17)
        Me.Label9.TabIndex = 159
        Me.Label9.Text = "Brand"
        '
        'txtcapacity
        '
        Me.txtcapacity.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcapacity.Location = New System.Drawing.Point(521, 85)
        Me.txtcapacity.Margin = New System.Windows.Forms.Padding(5)
        Me.txtcapacity.Name = "txtcapacity"
        Me.txtcapacity.ReadOnly = True
        Me.txtcapacity.Size = New System.Drawing.Size(87, 25)
        Me.txtcapacity.TabIndex = 164
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(523, 66)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 17)
        Me.Label10.TabIndex = 165
        Me.Label10.Text = "Capacity"
        '
        'txtsensitivity
        '
        Me.txtsensitivity.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsensitivity.Location = New System.Drawing.Point(615, 86)
        Me.txtsensitivity.Margin = New System.Windows.Forms.Padding(5)
        Me.txtsensitivity.Name = "txtsensitivity"
        Me.txtsensitivity.ReadOnly = True
        Me.txtsensitivity.Size = New System.Drawing.Size(82, 25)
        Me.txtsensitivity.TabIndex = 166
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(613, 68)
        Me.Label11.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 17)
        Me.Label11.TabIndex = 167
        Me.Label11.Text = "Sensitivity"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 130
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "MeSlno"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 150
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Details"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'dgvstamping
        '
        Me.dgvstamping.AllowUserToAddRows = False
        Me.dgvstamping.AllowUserToDeleteRows = False
        Me.dgvstamping.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvstamping.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvstamping.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colstampdate, Me.collmo, Me.collmoregion, Me.colpanchayath, Me.colcertno})
        Me.dgvstamping.Location = New System.Drawing.Point(7, 133)
        Me.dgvstamping.Name = "dgvstamping"
        Me.dgvstamping.ReadOnly = True
        Me.dgvstamping.RowHeadersVisible = False
        Me.dgvstamping.Size = New System.Drawing.Size(650, 139)
        Me.dgvstamping.TabIndex = 170
        '
        'colstampdate
        '
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.colstampdate.DefaultCellStyle = DataGridViewCellStyle9
        Me.colstampdate.HeaderText = "Stampdate"
        Me.colstampdate.Name = "colstampdate"
        Me.colstampdate.ReadOnly = True
        Me.colstampdate.Width = 160
        '
        'collmo
        '
        Me.collmo.HeaderText = "Lmo"
        Me.collmo.Name = "collmo"
        Me.collmo.ReadOnly = True
        Me.collmo.Width = 170
        '
        'collmoregion
        '
        Me.collmoregion.HeaderText = "Lmoregion"
        Me.collmoregion.Name = "collmoregion"
        Me.collmoregion.ReadOnly = True
        Me.collmoregion.Width = 170
        '
        'colpanchayath
        '
        Me.colpanchayath.HeaderText = "Panchayath"
        Me.colpanchayath.Name = "colpanchayath"
        Me.colpanchayath.ReadOnly = True
        Me.colpanchayath.Width = 170
        '
        'colcertno
        '
        Me.colcertno.HeaderText = "CertNo"
        Me.colcertno.Name = "colcertno"
        Me.colcertno.ReadOnly = True
        Me.colcertno.Width = 170
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label4.Location = New System.Drawing.Point(11, 112)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 19)
        Me.Label4.TabIndex = 171
        Me.Label4.Text = "Stamping"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(9, 274)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 19)
        Me.Label5.TabIndex = 173
        Me.Label5.Text = "Amc Details"
        '
        'dgvamc
        '
        Me.dgvamc.AllowUserToAddRows = False
        Me.dgvamc.AllowUserToDeleteRows = False
        Me.dgvamc.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvamc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvamc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colamcdate, Me.colAmcdateTo, Me.colwithspare})
        Me.dgvamc.Location = New System.Drawing.Point(7, 293)
        Me.dgvamc.Name = "dgvamc"
        Me.dgvamc.ReadOnly = True
        Me.dgvamc.RowHeadersVisible = False
        Me.dgvamc.Size = New System.Drawing.Size(382, 139)
        Me.dgvamc.TabIndex = 172
        '
        'colamcdate
        '
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.colamcdate.DefaultCellStyle = DataGridViewCellStyle10
        Me.colamcdate.HeaderText = "AmcDateFrom"
        Me.colamcdate.Name = "colamcdate"
        Me.colamcdate.ReadOnly = True
        Me.colamcdate.Width = 130
        '
        'colAmcdateTo
        '
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.colAmcdateTo.DefaultCellStyle = DataGridViewCellStyle11
        Me.colAmcdateTo.HeaderText = "AmcDate To"
        Me.colAmcdateTo.Name = "colAmcdateTo"
        Me.colAmcdateTo.ReadOnly = True
        Me.colAmcdateTo.Width = 130
        '
        'colwithspare
        '
        Me.colwithspare.HeaderText = "Withspare"
        Me.colwithspare.Name = "colwithspare"
        Me.colwithspare.ReadOnly = True
        Me.colwithspare.Width = 120
        '
        'cbomeslno
        '
        Me.cbomeslno.FormattingEnabled = True
        Me.cbomeslno.Location = New System.Drawing.Point(117, 83)
        Me.cbomeslno.Name = "cbomeslno"
        Me.cbomeslno.Size = New System.Drawing.Size(117, 27)
        Me.cbomeslno.TabIndex = 175
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(9, 87)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 17)
        Me.Label6.TabIndex = 174
        Me.Label6.Text = "Select Meslnos  :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label14.Location = New System.Drawing.Point(9, 439)
        Me.Label14.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 19)
        Me.Label14.TabIndex = 177
        Me.Label14.Text = "Service Details"
        '
        'dgvservicedetails
        '
        Me.dgvservicedetails.AllowUserToAddRows = False
        Me.dgvservicedetails.AllowUserToDeleteRows = False
        Me.dgvservicedetails.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvservicedetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvservicedetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colcomplaintdate, Me.colcomplaint, Me.colengineer, Me.colservicedate, Me.colcharge})
        Me.dgvservicedetails.Location = New System.Drawing.Point(6, 462)
        Me.dgvservicedetails.Name = "dgvservicedetails"
        Me.dgvservicedetails.ReadOnly = True
        Me.dgvservicedetails.RowHeadersVisible = False
        Me.dgvservicedetails.Size = New System.Drawing.Size(982, 141)
        Me.dgvservicedetails.TabIndex = 176
        '
        'colcomplaintdate
        '
        DataGridViewCellStyle12.Format = "d"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.colcomplaintdate.DefaultCellStyle = DataGridViewCellStyle12
        Me.colcomplaintdate.HeaderText = "ComplaintDate"
        Me.colcomplaintdate.Name = "colcomplaintdate"
        Me.colcomplaintdate.ReadOnly = True
        Me.colcomplaintdate.Width = 120
        '
        'colcomplaint
        '
        Me.colcomplaint.HeaderText = "Complaint"
        Me.colcomplaint.Name = "colcomplaint"
        Me.colcomplaint.ReadOnly = True
        Me.colcomplaint.Width = 500
        '
        'colengineer
        '
        Me.colengineer.HeaderText = "Engineer"
        Me.colengineer.Name = "colengineer"
        Me.colengineer.ReadOnly = True
        Me.colengineer.Width = 150
        '
        'colservicedate
        '
        DataGridViewCellStyle13.Format = "d"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.colservicedate.DefaultCellStyle = DataGridViewCellStyle13
        Me.colservicedate.HeaderText = "ServiceDate"
        Me.colservicedate.Name = "colservicedate"
        Me.colservicedate.ReadOnly = True
        Me.colservicedate.Width = 130
        '
        'colcharge
        '
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.colcharge.DefaultCellStyle = DataGridViewCellStyle14
        Me.colcharge.HeaderText = "Charge"
        Me.colcharge.Name = "colcharge"
        Me.colcharge.ReadOnly = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label15.Location = New System.Drawing.Point(661, 112)
        Me.Label15.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 19)
        Me.Label15.TabIndex = 179
        Me.Label15.Text = "Machine Sales"
        '
        'dgvsales
        '
        Me.dgvsales.AllowUserToAddRows = False
        Me.dgvsales.AllowUserToDeleteRows = False
        Me.dgvsales.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvsales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvsales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colsaledate, Me.colexecutive})
        Me.dgvsales.Location = New System.Drawing.Point(659, 132)
        Me.dgvsales.Name = "dgvsales"
        Me.dgvsales.ReadOnly = True
        Me.dgvsales.RowHeadersVisible = False
        Me.dgvsales.Size = New System.Drawing.Size(328, 140)
        Me.dgvsales.TabIndex = 178
        '
        'colsaledate
        '
        DataGridViewCellStyle15.Format = "d"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.colsaledate.DefaultCellStyle = DataGridViewCellStyle15
        Me.colsaledate.HeaderText = "SaleDate"
        Me.colsaledate.Name = "colsaledate"
        Me.colsaledate.ReadOnly = True
        Me.colsaledate.Width = 200
        '
        'colexecutive
        '
        Me.colexecutive.HeaderText = "Executive"
        Me.colexecutive.Name = "colexecutive"
        Me.colexecutive.ReadOnly = True
        Me.colexecutive.Width = 200
        '
        'btnmodify
        '
        Me.btnmodify.Location = New System.Drawing.Point(861, 69)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(124, 28)
        Me.btnmodify.TabIndex = 180
        Me.btnmodify.Text = "Show Address"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'txtmeslno
        '
        Me.txtmeslno.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmeslno.Location = New System.Drawing.Point(318, 7)
        Me.txtmeslno.Margin = New System.Windows.Forms.Padding(5)
        Me.txtmeslno.Name = "txtmeslno"
        Me.txtmeslno.Size = New System.Drawing.Size(171, 25)
        Me.txtmeslno.TabIndex = 181
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(214, 10)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 17)
        Me.Label7.TabIndex = 182
        Me.Label7.Text = "Enter Meslno  :"
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(493, 7)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(75, 26)
        Me.btnsearch.TabIndex = 183
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.InactiveBorder
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnRemove, Me.colCustomer, Me.colCompany, Me.colModel1, Me.colmeslno, Me.colDate, Me.colENg, Me.ColPurpose, Me.colId})
        Me.dgv.Location = New System.Drawing.Point(395, 293)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(592, 139)
        Me.dgv.TabIndex = 184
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
        Me.colCustomer.Visible = False
        Me.colCustomer.Width = 175
        '
        'colCompany
        '
        Me.colCompany.HeaderText = "Make"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.ReadOnly = True
        Me.colCompany.Visible = False
        Me.colCompany.Width = 120
        '
        'colModel1
        '
        Me.colModel1.HeaderText = "Model"
        Me.colModel1.Name = "colModel1"
        Me.colModel1.ReadOnly = True
        Me.colModel1.Visible = False
        Me.colModel1.Width = 140
        '
        'colmeslno
        '
        Me.colmeslno.HeaderText = "Slno"
        Me.colmeslno.Name = "colmeslno"
        Me.colmeslno.ReadOnly = True
        Me.colmeslno.Visible = False
        '
        'colDate
        '
        DataGridViewCellStyle16.Format = "d"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle16
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        Me.colDate.Width = 105
        '
        'colENg
        '
        Me.colENg.HeaderText = "Engineer"
        Me.colENg.Name = "colENg"
        Me.colENg.ReadOnly = True
        '
        'ColPurpose
        '
        Me.ColPurpose.HeaderText = "Purpose"
        Me.ColPurpose.Name = "ColPurpose"
        Me.ColPurpose.ReadOnly = True
        Me.ColPurpose.Width = 500
        '
        'colId
        '
        Me.colId.HeaderText = "Id"
        Me.colId.Name = "colId"
        Me.colId.ReadOnly = True
        Me.colId.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label12.Location = New System.Drawing.Point(396, 273)
        Me.Label12.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(248, 19)
        Me.Label12.TabIndex = 185
        Me.Label12.Text = "Visiting Details of Amc Customer"
        '
        'txtCustID
        '
        Me.txtCustID.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustID.Location = New System.Drawing.Point(866, 39)
        Me.txtCustID.Margin = New System.Windows.Forms.Padding(5)
        Me.txtCustID.Name = "txtCustID"
        Me.txtCustID.ReadOnly = True
        Me.txtCustID.Size = New System.Drawing.Size(127, 25)
        Me.txtCustID.TabIndex = 186
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(813, 41)
        Me.Label16.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 17)
        Me.Label16.TabIndex = 187
        Me.Label16.Text = "CustID :"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel1.Controls.Add(Me.txtCustID)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.Controls.Add(Me.txtplace)
        Me.Panel1.Controls.Add(Me.btnsearch)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtmeslno)
        Me.Panel1.Controls.Add(Me.txtphone)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.btnmodify)
        Me.Panel1.Controls.Add(Me.txtcompany)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.dgvsales)
        Me.Panel1.Controls.Add(Me.txtmodel)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.dgvservicedetails)
        Me.Panel1.Controls.Add(Me.txtcapacity)
        Me.Panel1.Controls.Add(Me.cbomeslno)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtsensitivity)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.dgvamc)
        Me.Panel1.Controls.Add(Me.dgvstamping)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(989, 608)
        Me.Panel1.TabIndex = 188
        '
        'customerhistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 608)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "customerhistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgvstamping, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvamc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvservicedetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvsales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtmodel As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtcompany As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtcapacity As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtsensitivity As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dgvstamping As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dgvamc As System.Windows.Forms.DataGridView
    Friend WithEvents cbomeslno As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dgvservicedetails As System.Windows.Forms.DataGridView
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dgvsales As System.Windows.Forms.DataGridView
    Friend WithEvents btnmodify As System.Windows.Forms.Button
    Friend WithEvents colstampdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents collmo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents collmoregion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpanchayath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcertno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsaledate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colexecutive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtmeslno As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents colamcdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmcdateTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwithspare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcomplaintdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcomplaint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colengineer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colservicedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcharge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCustID As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents colbtnRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colCustomer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmeslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colENg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPurpose As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
