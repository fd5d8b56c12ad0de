<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class machinemaster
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
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcompany = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtmodel = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtcapacity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcapacitymeasure = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtsensitivity = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtsensmeasure = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtminvalue = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtminunit = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtmaxvalue = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtmaxunit = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtguaranty = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtpprice = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtsprice = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txttax = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtstampingcharge = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtclass = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txthsn = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtItemGroup = New System.Windows.Forms.TextBox()
        Me.bntAdd = New System.Windows.Forms.Button()
        Me.bntModify = New System.Windows.Forms.Button()
        Me.bntDelete = New System.Windows.Forms.Button()
        Me.bntclear = New System.Windows.Forms.Button()
        Me.btngst = New System.Windows.Forms.Button()
        Me.btngstmodi = New System.Windows.Forms.Button()
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcapacity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcapacitymeasure = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsensitivity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsensmeasure = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colguaranty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colminvalue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colminunit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmaxvalue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmaxunit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colstampingcharge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colclass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colhsn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Code"
        '
        'txtcode
        '
        Me.txtcode.Location = New System.Drawing.Point(135, 15)
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(180, 25)
        Me.txtcode.TabIndex = 2
        Me.txtcode.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(330, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Make"
        '
        'txtcompany
        '
        Me.txtcompany.Location = New System.Drawing.Point(455, 15)
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(180, 25)
        Me.txtcompany.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(650, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Model"
        '
        'txtmodel
        '
        Me.txtmodel.Location = New System.Drawing.Point(775, 15)
        Me.txtmodel.Name = "txtmodel"
        Me.txtmodel.Size = New System.Drawing.Size(180, 25)
        Me.txtmodel.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Capacity"
        '
        'txtcapacity
        '
        Me.txtcapacity.Location = New System.Drawing.Point(135, 47)
        Me.txtcapacity.Name = "txtcapacity"
        Me.txtcapacity.Size = New System.Drawing.Size(180, 25)
        Me.txtcapacity.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(330, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Capacity Unit"
        '
        'txtcapacitymeasure
        '
        Me.txtcapacitymeasure.Location = New System.Drawing.Point(455, 47)
        Me.txtcapacitymeasure.Name = "txtcapacitymeasure"
        Me.txtcapacitymeasure.Size = New System.Drawing.Size(180, 25)
        Me.txtcapacitymeasure.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(650, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Sensitivity"
        '
        'txtsensitivity
        '
        Me.txtsensitivity.Location = New System.Drawing.Point(775, 47)
        Me.txtsensitivity.Name = "txtsensitivity"
        Me.txtsensitivity.Size = New System.Drawing.Size(180, 25)
        Me.txtsensitivity.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Sensitivity Unit"
        '
        'txtsensmeasure
        '
        Me.txtsensmeasure.Location = New System.Drawing.Point(135, 79)
        Me.txtsensmeasure.Name = "txtsensmeasure"
        Me.txtsensmeasure.Size = New System.Drawing.Size(180, 25)
        Me.txtsensmeasure.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(330, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Min Value"
        '
        'txtminvalue
        '
        Me.txtminvalue.Location = New System.Drawing.Point(455, 79)
        Me.txtminvalue.Name = "txtminvalue"
        Me.txtminvalue.Size = New System.Drawing.Size(180, 25)
        Me.txtminvalue.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(650, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Min Unit"
        '
        'txtminunit
        '
        Me.txtminunit.Location = New System.Drawing.Point(775, 79)
        Me.txtminunit.Name = "txtminunit"
        Me.txtminunit.Size = New System.Drawing.Size(180, 25)
        Me.txtminunit.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 114)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Max Value"
        '
        'txtmaxvalue
        '
        Me.txtmaxvalue.Location = New System.Drawing.Point(135, 111)
        Me.txtmaxvalue.Name = "txtmaxvalue"
        Me.txtmaxvalue.Size = New System.Drawing.Size(180, 25)
        Me.txtmaxvalue.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(330, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Max Unit"
        '
        'txtmaxunit
        '
        Me.txtmaxunit.Location = New System.Drawing.Point(455, 111)
        Me.txtmaxunit.Name = "txtmaxunit"
        Me.txtmaxunit.Size = New System.Drawing.Size(180, 25)
        Me.txtmaxunit.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(650, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Guaranty"
        '
        'txtguaranty
        '
        Me.txtguaranty.Location = New System.Drawing.Point(775, 111)
        Me.txtguaranty.Name = "txtguaranty"
        Me.txtguaranty.Size = New System.Drawing.Size(180, 25)
        Me.txtguaranty.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 146)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Purchase Price"
        '
        'txtpprice
        '
        Me.txtpprice.Location = New System.Drawing.Point(135, 143)
        Me.txtpprice.Name = "txtpprice"
        Me.txtpprice.Size = New System.Drawing.Size(180, 25)
        Me.txtpprice.TabIndex = 26
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(330, 146)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Sale Price"
        '
        'txtsprice
        '
        Me.txtsprice.Location = New System.Drawing.Point(455, 143)
        Me.txtsprice.Name = "txtsprice"
        Me.txtsprice.Size = New System.Drawing.Size(180, 25)
        Me.txtsprice.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(650, 146)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Tax %"
        '
        'txttax
        '
        Me.txttax.Location = New System.Drawing.Point(775, 143)
        Me.txttax.Name = "txttax"
        Me.txttax.Size = New System.Drawing.Size(180, 25)
        Me.txttax.TabIndex = 30
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 178)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Stamping Charge"
        '
        'txtstampingcharge
        '
        Me.txtstampingcharge.Location = New System.Drawing.Point(135, 175)
        Me.txtstampingcharge.Name = "txtstampingcharge"
        Me.txtstampingcharge.Size = New System.Drawing.Size(180, 25)
        Me.txtstampingcharge.TabIndex = 32
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(330, 178)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Class"
        '
        'txtclass
        '
        Me.txtclass.Location = New System.Drawing.Point(455, 175)
        Me.txtclass.Name = "txtclass"
        Me.txtclass.Size = New System.Drawing.Size(180, 25)
        Me.txtclass.TabIndex = 34
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(650, 178)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "HSN"
        '
        'txthsn
        '
        Me.txthsn.Location = New System.Drawing.Point(775, 175)
        Me.txthsn.Name = "txthsn"
        Me.txthsn.Size = New System.Drawing.Size(180, 25)
        Me.txthsn.TabIndex = 36
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 210)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Search Make"
        '
        'txtItemGroup
        '
        Me.txtItemGroup.Location = New System.Drawing.Point(135, 207)
        Me.txtItemGroup.Name = "txtItemGroup"
        Me.txtItemGroup.Size = New System.Drawing.Size(180, 25)
        Me.txtItemGroup.TabIndex = 38
        '
        'bntAdd
        '
        Me.bntAdd.Location = New System.Drawing.Point(10, 247)
        Me.bntAdd.Name = "bntAdd"
        Me.bntAdd.Size = New System.Drawing.Size(90, 30)
        Me.bntAdd.TabIndex = 39
        Me.bntAdd.Text = "Add"
        Me.bntAdd.UseVisualStyleBackColor = True
        '
        'bntModify
        '
        Me.bntModify.Location = New System.Drawing.Point(108, 247)
        Me.bntModify.Name = "bntModify"
        Me.bntModify.Size = New System.Drawing.Size(90, 30)
        Me.bntModify.TabIndex = 40
        Me.bntModify.Text = "Modify"
        Me.bntModify.UseVisualStyleBackColor = True
        '
        'bntDelete
        '
        Me.bntDelete.Location = New System.Drawing.Point(206, 247)
        Me.bntDelete.Name = "bntDelete"
        Me.bntDelete.Size = New System.Drawing.Size(90, 30)
        Me.bntDelete.TabIndex = 41
        Me.bntDelete.Text = "Remove"
        Me.bntDelete.UseVisualStyleBackColor = True
        '
        'bntclear
        '
        Me.bntclear.Location = New System.Drawing.Point(304, 247)
        Me.bntclear.Name = "bntclear"
        Me.bntclear.Size = New System.Drawing.Size(90, 30)
        Me.bntclear.TabIndex = 42
        Me.bntclear.Text = "Refresh"
        Me.bntclear.UseVisualStyleBackColor = True
        '
        'btngst
        '
        Me.btngst.Location = New System.Drawing.Point(402, 247)
        Me.btngst.Name = "btngst"
        Me.btngst.Size = New System.Drawing.Size(90, 30)
        Me.btngst.TabIndex = 43
        Me.btngst.Text = "Add GST"
        Me.btngst.UseVisualStyleBackColor = True
        '
        'btngstmodi
        '
        Me.btngstmodi.Location = New System.Drawing.Point(500, 247)
        Me.btngstmodi.Name = "btngstmodi"
        Me.btngstmodi.Size = New System.Drawing.Size(110, 30)
        Me.btngstmodi.TabIndex = 44
        Me.btngstmodi.Text = "Modify GST"
        Me.btngstmodi.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.colcode, Me.colcompany, Me.colmodel, Me.colcapacity, Me.colcapacitymeasure, Me.colsensitivity, Me.colsensmeasure, Me.colguaranty, Me.colpprice, Me.coltax, Me.colsprice, Me.colminvalue, Me.colminunit, Me.colmaxvalue, Me.colmaxunit, Me.colstampingcharge, Me.colclass, Me.colhsn})
        Me.dgv.Location = New System.Drawing.Point(10, 287)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(950, 300)
        Me.dgv.TabIndex = 45
        Me.dgv.ReadOnly = True
        '
        'btnselect
        '
        Me.btnselect.HeaderText = "Select"
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Width = 60
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        '
        'colcode
        '
        Me.colcode.HeaderText = "Code"
        Me.colcode.Name = "colcode"
        Me.colcode.Width = 60
        '
        'colcompany
        '
        Me.colcompany.HeaderText = "Make"
        Me.colcompany.Name = "colcompany"
        Me.colcompany.Width = 120
        '
        'colmodel
        '
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.Width = 120
        '
        'colcapacity
        '
        Me.colcapacity.HeaderText = "Capacity"
        Me.colcapacity.Name = "colcapacity"
        Me.colcapacity.Width = 70
        '
        'colcapacitymeasure
        '
        Me.colcapacitymeasure.HeaderText = "Unit"
        Me.colcapacitymeasure.Name = "colcapacitymeasure"
        Me.colcapacitymeasure.Width = 50
        '
        'colsensitivity
        '
        Me.colsensitivity.HeaderText = "Sensitivity"
        Me.colsensitivity.Name = "colsensitivity"
        Me.colsensitivity.Width = 70
        '
        'colsensmeasure
        '
        Me.colsensmeasure.HeaderText = "Unit"
        Me.colsensmeasure.Name = "colsensmeasure"
        Me.colsensmeasure.Width = 50
        '
        'colguaranty
        '
        Me.colguaranty.HeaderText = "Guaranty"
        Me.colguaranty.Name = "colguaranty"
        Me.colguaranty.Width = 60
        '
        'colpprice
        '
        Me.colpprice.HeaderText = "P.Price"
        Me.colpprice.Name = "colpprice"
        Me.colpprice.Width = 70
        '
        'coltax
        '
        Me.coltax.HeaderText = "Tax %"
        Me.coltax.Name = "coltax"
        Me.coltax.Width = 50
        '
        'colsprice
        '
        Me.colsprice.HeaderText = "S.Price"
        Me.colsprice.Name = "colsprice"
        Me.colsprice.Width = 70
        '
        'colminvalue
        '
        Me.colminvalue.HeaderText = "Min"
        Me.colminvalue.Name = "colminvalue"
        Me.colminvalue.Width = 50
        '
        'colminunit
        '
        Me.colminunit.HeaderText = "Unit"
        Me.colminunit.Name = "colminunit"
        Me.colminunit.Width = 50
        '
        'colmaxvalue
        '
        Me.colmaxvalue.HeaderText = "Max"
        Me.colmaxvalue.Name = "colmaxvalue"
        Me.colmaxvalue.Width = 50
        '
        'colmaxunit
        '
        Me.colmaxunit.HeaderText = "Unit"
        Me.colmaxunit.Name = "colmaxunit"
        Me.colmaxunit.Width = 50
        '
        'colstampingcharge
        '
        Me.colstampingcharge.HeaderText = "Stamping"
        Me.colstampingcharge.Name = "colstampingcharge"
        Me.colstampingcharge.Width = 70
        '
        'colclass
        '
        Me.colclass.HeaderText = "Class"
        Me.colclass.Name = "colclass"
        Me.colclass.Width = 50
        '
        'colhsn
        '
        Me.colhsn.HeaderText = "HSN"
        Me.colhsn.Name = "colhsn"
        Me.colhsn.Width = 70
        '
        'machinemaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(970, 607)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.btngstmodi)
        Me.Controls.Add(Me.btngst)
        Me.Controls.Add(Me.bntclear)
        Me.Controls.Add(Me.bntDelete)
        Me.Controls.Add(Me.bntModify)
        Me.Controls.Add(Me.bntAdd)
        Me.Controls.Add(Me.txtItemGroup)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txthsn)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtclass)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtstampingcharge)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txttax)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtsprice)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtpprice)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtguaranty)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtmaxunit)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtmaxvalue)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtminunit)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtminvalue)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtsensmeasure)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtsensitivity)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtcapacitymeasure)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtcapacity)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtmodel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtcompany)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtcode)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "machinemaster"
        Me.Text = "Machine Master"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtcode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcompany As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtmodel As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtcapacity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtcapacitymeasure As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtsensitivity As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtsensmeasure As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtminvalue As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtminunit As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtmaxvalue As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtmaxunit As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtguaranty As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtpprice As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtsprice As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txttax As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtstampingcharge As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtclass As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txthsn As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtItemGroup As System.Windows.Forms.TextBox
    Friend WithEvents bntAdd As System.Windows.Forms.Button
    Friend WithEvents bntModify As System.Windows.Forms.Button
    Friend WithEvents bntDelete As System.Windows.Forms.Button
    Friend WithEvents bntclear As System.Windows.Forms.Button
    Friend WithEvents btngst As System.Windows.Forms.Button
    Friend WithEvents btngstmodi As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcapacity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcapacitymeasure As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsensitivity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsensmeasure As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colguaranty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colminvalue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colminunit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmaxvalue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmaxunit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colstampingcharge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colclass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colhsn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
