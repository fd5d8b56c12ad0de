<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampingRequest
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbopanchayath = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtlmo = New System.Windows.Forms.TextBox
        Me.cboCompany = New System.Windows.Forms.ComboBox
        Me.cboModel = New System.Windows.Forms.ComboBox
        Me.cbomeSlno = New System.Windows.Forms.ComboBox
        Me.txtclass = New System.Windows.Forms.TextBox
        Me.txtFees = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblCustID = New System.Windows.Forms.Label
        Me.chkIsNumeric = New System.Windows.Forms.CheckBox
        Me.lblMachineID = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCollectAmt = New System.Windows.Forms.TextBox
        Me.ExpCtrl = New DevComponents.DotNetBar.ExpandablePanel
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtESlno = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSSlno = New System.Windows.Forms.TextBox
        Me.txtCircle = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.lblsensitive = New System.Windows.Forms.Label
        Me.lblmax = New System.Windows.Forms.Label
        Me.lblmin = New System.Windows.Forms.Label
        Me.dtpReqDate = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblid = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lbl = New System.Windows.Forms.Label
        Me.txtConveyance = New System.Windows.Forms.TextBox
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.cbosearchid = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.txtAtsite = New System.Windows.Forms.ComboBox
        Me.btnDueList = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtTotcollection = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtmodtot = New System.Windows.Forms.TextBox
        Me.txtmodcollamt = New System.Windows.Forms.TextBox
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.colbtnremove = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colqty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSlno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSensitivity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colClass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCAmt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIsSeries = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCUstID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRange = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colpno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMachineID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.txtfyear = New System.Windows.Forms.TextBox
        Me.Lblreference = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblOldMachineID = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.ExpCtrl, System.Windows.Forms.Control).SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(56, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Stamping Office:"
        '
        'cbopanchayath
        '
        Me.cbopanchayath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbopanchayath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbopanchayath.FormattingEnabled = True
        Me.cbopanchayath.Location = New System.Drawing.Point(168, 25)
        Me.cbopanchayath.Name = "cbopanchayath"
        Me.cbopanchayath.Size = New System.Drawing.Size(152, 25)
        Me.cbopanchayath.TabIndex = 149
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(90, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 17)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "lmo Circle:"
        '
        'txtlmo
        '
        Me.txtlmo.Enabled = False
        Me.txtlmo.Location = New System.Drawing.Point(168, 51)
        Me.txtlmo.Name = "txtlmo"
        Me.txtlmo.Size = New System.Drawing.Size(152, 25)
        Me.txtlmo.TabIndex = 151
        '
        'cboCompany
        '
        Me.cboCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCompany.FormattingEnabled = True
        Me.cboCompany.Location = New System.Drawing.Point(5, 36)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(173, 25)
        Me.cboCompany.TabIndex = 155
        '
        'cboModel
        '
        Me.cboModel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboModel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboModel.FormattingEnabled = True
        Me.cboModel.Location = New System.Drawing.Point(179, 36)
        Me.cboModel.Name = "cboModel"
        Me.cboModel.Size = New System.Drawing.Size(172, 25)
        Me.cboModel.TabIndex = 156
        '
        'cbomeSlno
        '
        Me.cbomeSlno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbomeSlno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbomeSlno.FormattingEnabled = True
        Me.cbomeSlno.Location = New System.Drawing.Point(454, 36)
        Me.cbomeSlno.Name = "cbomeSlno"
        Me.cbomeSlno.Size = New System.Drawing.Size(164, 25)
        Me.cbomeSlno.TabIndex = 157
        '
        'txtclass
        '
        Me.txtclass.Location = New System.Drawing.Point(724, 36)
        Me.txtclass.Name = "txtclass"
        Me.txtclass.Size = New System.Drawing.Size(100, 25)
        Me.txtclass.TabIndex = 158
        '
        'txtFees
        '
        Me.txtFees.Location = New System.Drawing.Point(825, 36)
        Me.txtFees.Name = "txtFees"
        Me.txtFees.Size = New System.Drawing.Size(80, 25)
        Me.txtFees.TabIndex = 159
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(183, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 17)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Model"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(455, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 17)
        Me.Label4.TabIndex = 161
        Me.Label4.Text = "Sl. No"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(720, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 17)
        Me.Label5.TabIndex = 162
        Me.Label5.Text = "Class"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(822, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 17)
        Me.Label6.TabIndex = 163
        Me.Label6.Text = "Fees"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 17)
        Me.Label7.TabIndex = 164
        Me.Label7.Text = "Make"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(916, 33)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(52, 28)
        Me.btnAdd.TabIndex = 165
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.lblCustID)
        Me.GroupBox1.Controls.Add(Me.chkIsNumeric)
        Me.GroupBox1.Controls.Add(Me.lblMachineID)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtCollectAmt)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.cboCompany)
        Me.GroupBox1.Controls.Add(Me.cboModel)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cbomeSlno)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtclass)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtFees)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 100)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(974, 78)
        Me.GroupBox1.TabIndex = 166
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "#"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Location = New System.Drawing.Point(357, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(193, 14)
        Me.Label19.TabIndex = 230
        Me.Label19.Text = "Tick IsNumeric to add SI.Nos in series"
        '
        'lblCustID
        '
        Me.lblCustID.AutoSize = True
        Me.lblCustID.Location = New System.Drawing.Point(511, 14)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.Size = New System.Drawing.Size(16, 17)
        Me.lblCustID.TabIndex = 226
        Me.lblCustID.Text = "0"
        '
        'chkIsNumeric
        '
        Me.chkIsNumeric.AutoSize = True
        Me.chkIsNumeric.Location = New System.Drawing.Point(357, 36)
        Me.chkIsNumeric.Name = "chkIsNumeric"
        Me.chkIsNumeric.Size = New System.Drawing.Size(92, 21)
        Me.chkIsNumeric.TabIndex = 225
        Me.chkIsNumeric.Text = "IsNumeric"
        Me.chkIsNumeric.UseVisualStyleBackColor = True
        '
        'lblMachineID
        '
        Me.lblMachineID.AutoSize = True
        Me.lblMachineID.Location = New System.Drawing.Point(455, -12)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(58, 17)
        Me.lblMachineID.TabIndex = 233
        Me.lblMachineID.Text = "Label20"
        Me.lblMachineID.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(621, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 17)
        Me.Label13.TabIndex = 167
        Me.Label13.Text = "Collected Amt"
        '
        'txtCollectAmt
        '
        Me.txtCollectAmt.Location = New System.Drawing.Point(623, 36)
        Me.txtCollectAmt.Name = "txtCollectAmt"
        Me.txtCollectAmt.Size = New System.Drawing.Size(100, 25)
        Me.txtCollectAmt.TabIndex = 166
        Me.txtCollectAmt.Text = "0"
        '
        'ExpCtrl
        '
        Me.ExpCtrl.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpCtrl.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ExpCtrl.Controls.Add(Me.Label41)
        Me.ExpCtrl.Controls.Add(Me.txtESlno)
        Me.ExpCtrl.Controls.Add(Me.Label15)
        Me.ExpCtrl.Controls.Add(Me.txtSSlno)
        Me.ExpCtrl.Expanded = False
        Me.ExpCtrl.ExpandedBounds = New System.Drawing.Rectangle(462, 37, 170, 126)
        Me.ExpCtrl.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpCtrl.Location = New System.Drawing.Point(451, 135)
        Me.ExpCtrl.Name = "ExpCtrl"
        Me.ExpCtrl.Size = New System.Drawing.Size(170, 26)
        Me.ExpCtrl.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpCtrl.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpCtrl.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpCtrl.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpCtrl.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpCtrl.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpCtrl.Style.GradientAngle = 90
        Me.ExpCtrl.TabIndex = 226
        Me.ExpCtrl.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpCtrl.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpCtrl.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpCtrl.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpCtrl.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpCtrl.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpCtrl.TitleStyle.GradientAngle = 90
        Me.ExpCtrl.TitleText = "Series Of Sl.Nos"
        Me.ExpCtrl.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(3, 74)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(66, 15)
        Me.Label41.TabIndex = 148
        Me.Label41.Text = "End Sl No :"
        '
        'txtESlno
        '
        Me.txtESlno.Location = New System.Drawing.Point(8, 95)
        Me.txtESlno.Name = "txtESlno"
        Me.txtESlno.Size = New System.Drawing.Size(156, 23)
        Me.txtESlno.TabIndex = 147
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(3, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 15)
        Me.Label15.TabIndex = 145
        Me.Label15.Text = "Start Sl No :"
        '
        'txtSSlno
        '
        Me.txtSSlno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSSlno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSSlno.Location = New System.Drawing.Point(8, 47)
        Me.txtSSlno.Name = "txtSSlno"
        Me.txtSSlno.Size = New System.Drawing.Size(156, 23)
        Me.txtSSlno.TabIndex = 146
        '
        'txtCircle
        '
        Me.txtCircle.Enabled = False
        Me.txtCircle.Location = New System.Drawing.Point(168, 77)
        Me.txtCircle.Name = "txtCircle"
        Me.txtCircle.Size = New System.Drawing.Size(152, 25)
        Me.txtCircle.TabIndex = 167
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(126, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 17)
        Me.Label8.TabIndex = 168
        Me.Label8.Text = "Lmo:"
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(766, 557)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 26)
        Me.btnSubmit.TabIndex = 169
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'lblsensitive
        '
        Me.lblsensitive.AutoSize = True
        Me.lblsensitive.Location = New System.Drawing.Point(952, 10)
        Me.lblsensitive.Name = "lblsensitive"
        Me.lblsensitive.Size = New System.Drawing.Size(16, 17)
        Me.lblsensitive.TabIndex = 202
        Me.lblsensitive.Text = "0"
        Me.lblsensitive.Visible = False
        '
        'lblmax
        '
        Me.lblmax.AutoSize = True
        Me.lblmax.Location = New System.Drawing.Point(926, 9)
        Me.lblmax.Name = "lblmax"
        Me.lblmax.Size = New System.Drawing.Size(16, 17)
        Me.lblmax.TabIndex = 201
        Me.lblmax.Text = "0"
        Me.lblmax.Visible = False
        '
        'lblmin
        '
        Me.lblmin.AutoSize = True
        Me.lblmin.Location = New System.Drawing.Point(892, 9)
        Me.lblmin.Name = "lblmin"
        Me.lblmin.Size = New System.Drawing.Size(16, 17)
        Me.lblmin.TabIndex = 200
        Me.lblmin.Text = "0"
        Me.lblmin.Visible = False
        '
        'dtpReqDate
        '
        Me.dtpReqDate.Location = New System.Drawing.Point(382, 24)
        Me.dtpReqDate.Name = "dtpReqDate"
        Me.dtpReqDate.Size = New System.Drawing.Size(114, 25)
        Me.dtpReqDate.TabIndex = 203
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(339, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 17)
        Me.Label9.TabIndex = 204
        Me.Label9.Text = "Date:"
        '
        'lblid
        '
        Me.lblid.AutoSize = True
        Me.lblid.Location = New System.Drawing.Point(1, 46)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(44, 17)
        Me.lblid.TabIndex = 205
        Me.lblid.Text = "Reqid"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(690, 557)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 26)
        Me.btnPrint.TabIndex = 206
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 69)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(52, 25)
        Me.TextBox1.TabIndex = 207
        Me.TextBox1.Visible = False
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(667, 499)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(88, 17)
        Me.lbl.TabIndex = 208
        Me.lbl.Text = "Conveyance:"
        '
        'txtConveyance
        '
        Me.txtConveyance.Location = New System.Drawing.Point(757, 498)
        Me.txtConveyance.Name = "txtConveyance"
        Me.txtConveyance.Size = New System.Drawing.Size(214, 25)
        Me.txtConveyance.TabIndex = 209
        Me.txtConveyance.Text = "0"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(757, 527)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(214, 25)
        Me.txtTotal.TabIndex = 211
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(705, 531)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 17)
        Me.Label10.TabIndex = 210
        Me.Label10.Text = "Total:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(341, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 17)
        Me.Label11.TabIndex = 212
        Me.Label11.Text = "Spot:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSearch)
        Me.GroupBox2.Controls.Add(Me.cbosearchid)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Font = New System.Drawing.Font("Cambria", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Green
        Me.GroupBox2.Location = New System.Drawing.Point(676, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(245, 46)
        Me.GroupBox2.TabIndex = 215
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search By"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(173, 16)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(64, 25)
        Me.btnSearch.TabIndex = 217
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'cbosearchid
        '
        Me.cbosearchid.FormattingEnabled = True
        Me.cbosearchid.Location = New System.Drawing.Point(68, 17)
        Me.cbosearchid.Name = "cbosearchid"
        Me.cbosearchid.Size = New System.Drawing.Size(97, 25)
        Me.cbosearchid.TabIndex = 216
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 17)
        Me.Label12.TabIndex = 215
        Me.Label12.Text = "ReqId:"
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(842, 557)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 26)
        Me.btnModify.TabIndex = 216
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(616, 557)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 26)
        Me.btnRefresh.TabIndex = 217
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(917, 557)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(59, 26)
        Me.btnEdit.TabIndex = 218
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        Me.btnEdit.Visible = False
        '
        'txtAtsite
        '
        Me.txtAtsite.FormattingEnabled = True
        Me.txtAtsite.Items.AddRange(New Object() {"AT SITE", "AT OFFICE"})
        Me.txtAtsite.Location = New System.Drawing.Point(382, 50)
        Me.txtAtsite.Name = "txtAtsite"
        Me.txtAtsite.Size = New System.Drawing.Size(114, 25)
        Me.txtAtsite.TabIndex = 219
        '
        'btnDueList
        '
        Me.btnDueList.Location = New System.Drawing.Point(489, 6)
        Me.btnDueList.Name = "btnDueList"
        Me.btnDueList.Size = New System.Drawing.Size(133, 28)
        Me.btnDueList.TabIndex = 220
        Me.btnDueList.Text = "Add From Due List"
        Me.btnDueList.UseVisualStyleBackColor = True
        Me.btnDueList.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Qty"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Make"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 110
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 120
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Max"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Min"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "e"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Class"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Slno"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Fees"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'txtTotcollection
        '
        Me.txtTotcollection.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotcollection.Location = New System.Drawing.Point(382, 499)
        Me.txtTotcollection.Name = "txtTotcollection"
        Me.txtTotcollection.ReadOnly = True
        Me.txtTotcollection.Size = New System.Drawing.Size(194, 25)
        Me.txtTotcollection.TabIndex = 221
        Me.txtTotcollection.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(274, 503)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 17)
        Me.Label14.TabIndex = 222
        Me.Label14.Text = "Total Collection:"
        '
        'txtmodtot
        '
        Me.txtmodtot.Location = New System.Drawing.Point(280, 413)
        Me.txtmodtot.Name = "txtmodtot"
        Me.txtmodtot.Size = New System.Drawing.Size(100, 25)
        Me.txtmodtot.TabIndex = 224
        Me.txtmodtot.Visible = False
        '
        'txtmodcollamt
        '
        Me.txtmodcollamt.Location = New System.Drawing.Point(399, 413)
        Me.txtmodcollamt.Name = "txtmodcollamt"
        Me.txtmodcollamt.Size = New System.Drawing.Size(100, 25)
        Me.txtmodcollamt.TabIndex = 225
        Me.txtmodcollamt.Visible = False
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnremove, Me.colqty, Me.colCompany, Me.colModel, Me.colSlno, Me.colMax, Me.colMin, Me.colSensitivity, Me.colClass, Me.colFee, Me.colCAmt, Me.colIsSeries, Me.colCUstID, Me.colRange, Me.colpno, Me.colMachineID})
        Me.dgv.Location = New System.Drawing.Point(0, 178)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(974, 309)
        Me.dgv.TabIndex = 154
        '
        'colbtnremove
        '
        Me.colbtnremove.HeaderText = ""
        Me.colbtnremove.Name = "colbtnremove"
        Me.colbtnremove.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colbtnremove.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colbtnremove.Text = "Remove"
        Me.colbtnremove.UseColumnTextForButtonValue = True
        Me.colbtnremove.Width = 80
        '
        'colqty
        '
        Me.colqty.HeaderText = "Qty"
        Me.colqty.Name = "colqty"
        Me.colqty.ReadOnly = True
        Me.colqty.Width = 60
        '
        'colCompany
        '
        Me.colCompany.HeaderText = "Make"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.ReadOnly = True
        Me.colCompany.Width = 110
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        Me.colModel.Width = 120
        '
        'colSlno
        '
        Me.colSlno.HeaderText = "Slno"
        Me.colSlno.Name = "colSlno"
        Me.colSlno.ReadOnly = True
        '
        'colMax
        '
        Me.colMax.HeaderText = "Max"
        Me.colMax.Name = "colMax"
        Me.colMax.ReadOnly = True
        '
        'colMin
        '
        Me.colMin.HeaderText = "Min"
        Me.colMin.Name = "colMin"
        Me.colMin.ReadOnly = True
        '
        'colSensitivity
        '
        Me.colSensitivity.HeaderText = "e"
        Me.colSensitivity.Name = "colSensitivity"
        Me.colSensitivity.ReadOnly = True
        '
        'colClass
        '
        Me.colClass.HeaderText = "Class"
        Me.colClass.Name = "colClass"
        Me.colClass.ReadOnly = True
        '
        'colFee
        '
        Me.colFee.HeaderText = "Fees"
        Me.colFee.Name = "colFee"
        Me.colFee.ReadOnly = True
        '
        'colCAmt
        '
        Me.colCAmt.HeaderText = "Collected Amt"
        Me.colCAmt.Name = "colCAmt"
        Me.colCAmt.ReadOnly = True
        '
        'colIsSeries
        '
        Me.colIsSeries.HeaderText = "IsSeries"
        Me.colIsSeries.Name = "colIsSeries"
        Me.colIsSeries.ReadOnly = True
        Me.colIsSeries.Visible = False
        '
        'colCUstID
        '
        Me.colCUstID.HeaderText = "CustID"
        Me.colCUstID.Name = "colCUstID"
        Me.colCUstID.ReadOnly = True
        '
        'colRange
        '
        Me.colRange.HeaderText = "Range"
        Me.colRange.Name = "colRange"
        Me.colRange.ReadOnly = True
        Me.colRange.Visible = False
        '
        'colpno
        '
        Me.colpno.HeaderText = "Ref.No"
        Me.colpno.Name = "colpno"
        '
        'colMachineID
        '
        Me.colMachineID.HeaderText = "MachineID"
        Me.colMachineID.Name = "colMachineID"
        Me.colMachineID.ReadOnly = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Green
        Me.Label16.Location = New System.Drawing.Point(2, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 17)
        Me.Label16.TabIndex = 227
        Me.Label16.Text = "ReqId"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(648, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(276, 14)
        Me.Label17.TabIndex = 228
        Me.Label17.Text = "* Search By ReqId and click Edit button to Modify"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(167, 22)
        Me.Label18.TabIndex = 229
        Me.Label18.Text = "Stamping Request"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(520, 30)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 25)
        Me.ComboBox1.TabIndex = 230
        Me.ComboBox1.Visible = False
        '
        'txtfyear
        '
        Me.txtfyear.Location = New System.Drawing.Point(326, 78)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(80, 25)
        Me.txtfyear.TabIndex = 231
        Me.txtfyear.Visible = False
        '
        'Lblreference
        '
        Me.Lblreference.AutoSize = True
        Me.Lblreference.Location = New System.Drawing.Point(709, 88)
        Me.Lblreference.Name = "Lblreference"
        Me.Lblreference.Size = New System.Drawing.Size(16, 17)
        Me.Lblreference.TabIndex = 232
        Me.Lblreference.Text = "0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(448, 85)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 17)
        Me.Label20.TabIndex = 234
        Me.Label20.Text = "MachineID :"
        Me.Label20.Visible = False
        '
        'lblOldMachineID
        '
        Me.lblOldMachineID.AutoSize = True
        Me.lblOldMachineID.Location = New System.Drawing.Point(459, 77)
        Me.lblOldMachineID.Name = "lblOldMachineID"
        Me.lblOldMachineID.Size = New System.Drawing.Size(58, 17)
        Me.lblOldMachineID.TabIndex = 235
        Me.lblOldMachineID.Text = "Label20"
        Me.lblOldMachineID.Visible = False
        '
        'StampingRequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(990, 585)
        Me.Controls.Add(Me.lblOldMachineID)
        Me.Controls.Add(Me.ExpCtrl)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Lblreference)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtmodcollamt)
        Me.Controls.Add(Me.txtmodtot)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtTotcollection)
        Me.Controls.Add(Me.btnDueList)
        Me.Controls.Add(Me.txtAtsite)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtConveyance)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblid)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.dtpReqDate)
        Me.Controls.Add(Me.lblsensitive)
        Me.Controls.Add(Me.lblmax)
        Me.Controls.Add(Me.lblmin)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCircle)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtlmo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbopanchayath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "StampingRequest"
        Me.Text = "StampingRequest"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ExpCtrl, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.ExpCtrl, System.Windows.Forms.Control).PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents colbtnremove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
End Class
