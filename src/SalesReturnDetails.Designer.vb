<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalesReturnDetails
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cboSaleType = New System.Windows.Forms.ComboBox()
        Me.txtFright = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cmbstate = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmbchoice = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cboexchange = New System.Windows.Forms.ComboBox()
        Me.txtTaxAmt = New System.Windows.Forms.TextBox()
        Me.txtCess = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtdiscount = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtoldbalance = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtBillAmt = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtinstallamt = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cbomode = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.txtpayday = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtBalAmt = New System.Windows.Forms.TextBox()
        Me.txtcno = New System.Windows.Forms.TextBox()
        Me.txtcamt = New System.Windows.Forms.TextBox()
        Me.txtPaidAmt = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboaccno = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.cbobranch = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpchdate = New System.Windows.Forms.DateTimePicker()
        Me.cbobank = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboexecutive = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dtpPaydate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtlmoregion = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtpanchayath = New System.Windows.Forms.TextBox()
        Me.txtlmo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txttin = New System.Windows.Forms.TextBox()
        Me.txtcst = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblno = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbopt2 = New System.Windows.Forms.RadioButton()
        Me.rbopt1 = New System.Windows.Forms.RadioButton()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colItemSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colManufacturar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCapacity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGuaranty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaxAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNetAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStampDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwarantystatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colsensi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExpandablePanel1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboSaleType
        '
        Me.cboSaleType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSaleType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSaleType.Enabled = False
        Me.cboSaleType.FormattingEnabled = True
        Me.cboSaleType.Items.AddRange(New Object() {"Stamped", "Domestic", "DC"})
        Me.cboSaleType.Location = New System.Drawing.Point(325, 51)
        Me.cboSaleType.Name = "cboSaleType"
        Me.cboSaleType.Size = New System.Drawing.Size(169, 26)
        Me.cboSaleType.TabIndex = 205
        '
        'txtFright
        '
        Me.txtFright.BackColor = System.Drawing.SystemColors.Window
        Me.txtFright.Location = New System.Drawing.Point(290, 398)
        Me.txtFright.Name = "txtFright"
        Me.txtFright.ReadOnly = True
        Me.txtFright.Size = New System.Drawing.Size(83, 26)
        Me.txtFright.TabIndex = 229
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(231, 401)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 18)
        Me.Label43.TabIndex = 228
        Me.Label43.Text = "Fright :"
        '
        'cmbstate
        '
        Me.cmbstate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate.Enabled = False
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(606, 19)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(152, 26)
        Me.cmbstate.TabIndex = 204
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(505, 22)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(95, 18)
        Me.Label41.TabIndex = 227
        Me.Label41.Text = "Specify State :"
        '
        'cmbchoice
        '
        Me.cmbchoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbchoice.Enabled = False
        Me.cmbchoice.FormattingEnabled = True
        Me.cmbchoice.Items.AddRange(New Object() {"Local", "Other State"})
        Me.cmbchoice.Location = New System.Drawing.Point(325, 18)
        Me.cmbchoice.Name = "cmbchoice"
        Me.cmbchoice.Size = New System.Drawing.Size(169, 26)
        Me.cmbchoice.TabIndex = 203
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(236, 26)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(78, 18)
        Me.Label42.TabIndex = 226
        Me.Label42.Text = "Sale Status:"
        '
        'cboexchange
        '
        Me.cboexchange.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboexchange.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboexchange.FormattingEnabled = True
        Me.cboexchange.Items.AddRange(New Object() {"Ex", "Dis"})
        Me.cboexchange.Location = New System.Drawing.Point(0, 519)
        Me.cboexchange.Name = "cboexchange"
        Me.cboexchange.Size = New System.Drawing.Size(49, 26)
        Me.cboexchange.TabIndex = 225
        '
        'txtTaxAmt
        '
        Me.txtTaxAmt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtTaxAmt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTaxAmt.Location = New System.Drawing.Point(110, 484)
        Me.txtTaxAmt.Name = "txtTaxAmt"
        Me.txtTaxAmt.ReadOnly = True
        Me.txtTaxAmt.Size = New System.Drawing.Size(83, 26)
        Me.txtTaxAmt.TabIndex = 224
        '
        'txtCess
        '
        Me.txtCess.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCess.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCess.Location = New System.Drawing.Point(98, 395)
        Me.txtCess.Name = "txtCess"
        Me.txtCess.ReadOnly = True
        Me.txtCess.Size = New System.Drawing.Size(95, 26)
        Me.txtCess.TabIndex = 223
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(56, 396)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 18)
        Me.Label35.TabIndex = 222
        Me.Label35.Text = "Cess :"
        '
        'txtTotal
        '
        Me.txtTotal.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtTotal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTotal.Location = New System.Drawing.Point(110, 456)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(83, 26)
        Me.txtTotal.TabIndex = 221
        '
        'txtdiscount
        '
        Me.txtdiscount.Location = New System.Drawing.Point(123, 519)
        Me.txtdiscount.Name = "txtdiscount"
        Me.txtdiscount.Size = New System.Drawing.Size(64, 26)
        Me.txtdiscount.TabIndex = 220
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(49, 522)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 18)
        Me.Label34.TabIndex = 219
        Me.Label34.Text = "Discount :"
        '
        'txtoldbalance
        '
        Me.txtoldbalance.Location = New System.Drawing.Point(110, 427)
        Me.txtoldbalance.Name = "txtoldbalance"
        Me.txtoldbalance.ReadOnly = True
        Me.txtoldbalance.Size = New System.Drawing.Size(83, 26)
        Me.txtoldbalance.TabIndex = 218
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.txtBillAmt)
        Me.GroupBox7.Controls.Add(Me.GroupBox10)
        Me.GroupBox7.Controls.Add(Me.txtBalAmt)
        Me.GroupBox7.Controls.Add(Me.txtcno)
        Me.GroupBox7.Controls.Add(Me.txtcamt)
        Me.GroupBox7.Controls.Add(Me.txtPaidAmt)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.cboaccno)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.cbobranch)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.dtpchdate)
        Me.GroupBox7.Controls.Add(Me.cbobank)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Location = New System.Drawing.Point(410, 398)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(615, 176)
        Me.GroupBox7.TabIndex = 215
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "                                                  Payment Details"
        '
        'txtBillAmt
        '
        Me.txtBillAmt.BackColor = System.Drawing.SystemColors.Window
        Me.txtBillAmt.Enabled = False
        Me.txtBillAmt.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillAmt.ForeColor = System.Drawing.SystemColors.Window
        Me.txtBillAmt.Location = New System.Drawing.Point(273, 59)
        Me.txtBillAmt.Name = "txtBillAmt"
        Me.txtBillAmt.Size = New System.Drawing.Size(95, 27)
        Me.txtBillAmt.TabIndex = 247
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtinstallamt)
        Me.GroupBox10.Controls.Add(Me.Label38)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Controls.Add(Me.cbomode)
        Me.GroupBox10.Controls.Add(Me.Label39)
        Me.GroupBox10.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox10.Controls.Add(Me.txtpayday)
        Me.GroupBox10.Controls.Add(Me.Label12)
        Me.GroupBox10.Enabled = False
        Me.GroupBox10.Location = New System.Drawing.Point(370, 29)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(243, 104)
        Me.GroupBox10.TabIndex = 186
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Balance Payment Details"
        '
        'txtinstallamt
        '
        Me.txtinstallamt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtinstallamt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtinstallamt.Location = New System.Drawing.Point(123, 77)
        Me.txtinstallamt.Name = "txtinstallamt"
        Me.txtinstallamt.Size = New System.Drawing.Size(118, 26)
        Me.txtinstallamt.TabIndex = 187
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(0, 76)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(115, 18)
        Me.Label38.TabIndex = 197
        Me.Label38.Text = "Installment Amt :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(13, 50)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(99, 18)
        Me.Label37.TabIndex = 194
        Me.Label37.Text = "Payment Day :"
        '
        'cbomode
        '
        Me.cbomode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomode.FormattingEnabled = True
        Me.cbomode.Items.AddRange(New Object() {"Weekly", "Monthly"})
        Me.cbomode.Location = New System.Drawing.Point(121, 15)
        Me.cbomode.Name = "cbomode"
        Me.cbomode.Size = New System.Drawing.Size(115, 26)
        Me.cbomode.TabIndex = 193
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(2, 22)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(109, 18)
        Me.Label39.TabIndex = 192
        Me.Label39.Text = "Payment Mode :"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(123, 47)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(116, 26)
        Me.DateTimePicker1.TabIndex = 195
        '
        'txtpayday
        '
        Me.txtpayday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtpayday.FormattingEnabled = True
        Me.txtpayday.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.txtpayday.Location = New System.Drawing.Point(119, 47)
        Me.txtpayday.Name = "txtpayday"
        Me.txtpayday.Size = New System.Drawing.Size(120, 26)
        Me.txtpayday.TabIndex = 196
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(-31, 87)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 18)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Balance Amt :"
        '
        'txtBalAmt
        '
        Me.txtBalAmt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtBalAmt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtBalAmt.Location = New System.Drawing.Point(272, 119)
        Me.txtBalAmt.Name = "txtBalAmt"
        Me.txtBalAmt.ReadOnly = True
        Me.txtBalAmt.Size = New System.Drawing.Size(96, 26)
        Me.txtBalAmt.TabIndex = 185
        '
        'txtcno
        '
        Me.txtcno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcno.Enabled = False
        Me.txtcno.Location = New System.Drawing.Point(62, 108)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.Size = New System.Drawing.Size(117, 26)
        Me.txtcno.TabIndex = 98
        '
        'txtcamt
        '
        Me.txtcamt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcamt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcamt.BackColor = System.Drawing.SystemColors.Window
        Me.txtcamt.Location = New System.Drawing.Point(272, 27)
        Me.txtcamt.Name = "txtcamt"
        Me.txtcamt.ReadOnly = True
        Me.txtcamt.Size = New System.Drawing.Size(99, 26)
        Me.txtcamt.TabIndex = 238
        '
        'txtPaidAmt
        '
        Me.txtPaidAmt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtPaidAmt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPaidAmt.BackColor = System.Drawing.SystemColors.Window
        Me.txtPaidAmt.Location = New System.Drawing.Point(271, 89)
        Me.txtPaidAmt.Name = "txtPaidAmt"
        Me.txtPaidAmt.ReadOnly = True
        Me.txtPaidAmt.Size = New System.Drawing.Size(96, 26)
        Me.txtPaidAmt.TabIndex = 184
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(9, 28)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 18)
        Me.Label33.TabIndex = 181
        Me.Label33.Text = "Bank :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(6, -4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 18)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Cheque Details "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(197, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 18)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Bank Amt :"
        '
        'cboaccno
        '
        Me.cboaccno.Enabled = False
        Me.cboaccno.FormattingEnabled = True
        Me.cboaccno.Location = New System.Drawing.Point(63, 75)
        Me.cboaccno.Name = "cboaccno"
        Me.cboaccno.Size = New System.Drawing.Size(104, 26)
        Me.cboaccno.TabIndex = 241
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(-2, 52)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(57, 18)
        Me.Label49.TabIndex = 242
        Me.Label49.Text = "Branch:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(1, 111)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(54, 18)
        Me.Label52.TabIndex = 235
        Me.Label52.Text = "ChqNo:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(0, 81)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(56, 18)
        Me.Label50.TabIndex = 239
        Me.Label50.Text = "Acc No:"
        '
        'cbobranch
        '
        Me.cbobranch.Enabled = False
        Me.cbobranch.FormattingEnabled = True
        Me.cbobranch.Location = New System.Drawing.Point(63, 45)
        Me.cbobranch.Name = "cbobranch"
        Me.cbobranch.Size = New System.Drawing.Size(104, 26)
        Me.cbobranch.TabIndex = 243
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(179, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 18)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Paid amount :"
        '
        'dtpchdate
        '
        Me.dtpchdate.Enabled = False
        Me.dtpchdate.Location = New System.Drawing.Point(63, 141)
        Me.dtpchdate.Name = "dtpchdate"
        Me.dtpchdate.Size = New System.Drawing.Size(116, 26)
        Me.dtpchdate.TabIndex = 111
        '
        'cbobank
        '
        Me.cbobank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobank.Enabled = False
        Me.cbobank.FormattingEnabled = True
        Me.cbobank.Location = New System.Drawing.Point(63, 20)
        Me.cbobank.Name = "cbobank"
        Me.cbobank.Size = New System.Drawing.Size(104, 26)
        Me.cbobank.TabIndex = 240
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(12, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 18)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = "Date :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(187, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 18)
        Me.Label13.TabIndex = 106
        Me.Label13.Text = "Grant Total :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(32, 456)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 18)
        Me.Label15.TabIndex = 214
        Me.Label15.Text = "Net Amt :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(4, 485)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 18)
        Me.Label17.TabIndex = 216
        Me.Label17.Text = "Net Tax Amt :"
        '
        'cboexecutive
        '
        Me.cboexecutive.Enabled = False
        Me.cboexecutive.FormattingEnabled = True
        Me.cboexecutive.Location = New System.Drawing.Point(609, 52)
        Me.cboexecutive.Name = "cboexecutive"
        Me.cboexecutive.Size = New System.Drawing.Size(150, 26)
        Me.cboexecutive.TabIndex = 206
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(506, 55)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(77, 18)
        Me.Label29.TabIndex = 213
        Me.Label29.Text = "Executive :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(241, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 18)
        Me.Label19.TabIndex = 212
        Me.Label19.Text = "Sale Type :"
        '
        'dtpPaydate
        '
        Me.dtpPaydate.Location = New System.Drawing.Point(839, 60)
        Me.dtpPaydate.Name = "dtpPaydate"
        Me.dtpPaydate.Size = New System.Drawing.Size(153, 26)
        Me.dtpPaydate.TabIndex = 207
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(789, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 18)
        Me.Label1.TabIndex = 210
        Me.Label1.Text = "Date :"
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtInvoiceNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtInvoiceNo.Location = New System.Drawing.Point(137, 12)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.ReadOnly = True
        Me.txtInvoiceNo.Size = New System.Drawing.Size(76, 26)
        Me.txtInvoiceNo.TabIndex = 209
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.lblno)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 85)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1023, 131)
        Me.GroupBox1.TabIndex = 208
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "              Customer Details"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtlmoregion)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.txtpanchayath)
        Me.GroupBox6.Controls.Add(Me.txtlmo)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Location = New System.Drawing.Point(775, 13)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(240, 111)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "    Lmo Details"
        '
        'txtlmoregion
        '
        Me.txtlmoregion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmoregion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmoregion.BackColor = System.Drawing.SystemColors.Window
        Me.txtlmoregion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtlmoregion.Location = New System.Drawing.Point(104, 74)
        Me.txtlmoregion.Name = "txtlmoregion"
        Me.txtlmoregion.ReadOnly = True
        Me.txtlmoregion.Size = New System.Drawing.Size(126, 26)
        Me.txtlmoregion.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(6, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 18)
        Me.Label25.TabIndex = 149
        Me.Label25.Text = "Panchayath :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(12, 72)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 18)
        Me.Label26.TabIndex = 156
        Me.Label26.Text = "Lmo Circle :"
        '
        'txtpanchayath
        '
        Me.txtpanchayath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtpanchayath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtpanchayath.BackColor = System.Drawing.SystemColors.Window
        Me.txtpanchayath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtpanchayath.Location = New System.Drawing.Point(104, 19)
        Me.txtpanchayath.Name = "txtpanchayath"
        Me.txtpanchayath.ReadOnly = True
        Me.txtpanchayath.Size = New System.Drawing.Size(127, 26)
        Me.txtpanchayath.TabIndex = 1
        '
        'txtlmo
        '
        Me.txtlmo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtlmo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmo.BackColor = System.Drawing.SystemColors.Window
        Me.txtlmo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtlmo.Location = New System.Drawing.Point(104, 46)
        Me.txtlmo.Name = "txtlmo"
        Me.txtlmo.ReadOnly = True
        Me.txtlmo.Size = New System.Drawing.Size(126, 26)
        Me.txtlmo.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(55, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 18)
        Me.Label27.TabIndex = 153
        Me.Label27.Text = "Lmo :"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtaddress)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.txtName)
        Me.GroupBox5.Controls.Add(Me.txttin)
        Me.GroupBox5.Controls.Add(Me.txtcst)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.txtplace)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.txtPhone)
        Me.GroupBox5.Location = New System.Drawing.Point(124, 26)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(647, 98)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "  Customer Details"
        '
        'txtaddress
        '
        Me.txtaddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtaddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtaddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtaddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtaddress.Location = New System.Drawing.Point(295, 20)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.ReadOnly = True
        Me.txtaddress.Size = New System.Drawing.Size(141, 26)
        Me.txtaddress.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(442, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 18)
        Me.Label20.TabIndex = 130
        Me.Label20.Text = "Place :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(10, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 18)
        Me.Label3.TabIndex = 125
        Me.Label3.Text = "Name :"
        '
        'txtName
        '
        Me.txtName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtName.BackColor = System.Drawing.SystemColors.Control
        Me.txtName.Location = New System.Drawing.Point(75, 20)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(138, 26)
        Me.txtName.TabIndex = 1
        '
        'txttin
        '
        Me.txttin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txttin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txttin.BackColor = System.Drawing.SystemColors.Window
        Me.txttin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txttin.Location = New System.Drawing.Point(295, 49)
        Me.txttin.Name = "txttin"
        Me.txttin.ReadOnly = True
        Me.txttin.Size = New System.Drawing.Size(141, 26)
        Me.txttin.TabIndex = 5
        '
        'txtcst
        '
        Me.txtcst.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtcst.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcst.BackColor = System.Drawing.SystemColors.Window
        Me.txtcst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcst.Location = New System.Drawing.Point(498, 51)
        Me.txtcst.Name = "txtcst"
        Me.txtcst.ReadOnly = True
        Me.txtcst.Size = New System.Drawing.Size(131, 26)
        Me.txtcst.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(459, 53)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 18)
        Me.Label21.TabIndex = 125
        Me.Label21.Text = "Cst :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(250, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 18)
        Me.Label22.TabIndex = 126
        Me.Label22.Text = "Tin :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(215, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "Address :"
        '
        'txtplace
        '
        Me.txtplace.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtplace.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtplace.BackColor = System.Drawing.SystemColors.Window
        Me.txtplace.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtplace.Location = New System.Drawing.Point(497, 22)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.ReadOnly = True
        Me.txtplace.Size = New System.Drawing.Size(132, 26)
        Me.txtplace.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(8, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 18)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "Phone :"
        '
        'txtPhone
        '
        Me.txtPhone.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtPhone.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Control
        Me.txtPhone.Location = New System.Drawing.Point(75, 49)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(138, 26)
        Me.txtPhone.TabIndex = 4
        '
        'lblno
        '
        Me.lblno.AutoSize = True
        Me.lblno.BackColor = System.Drawing.Color.Transparent
        Me.lblno.Location = New System.Drawing.Point(215, -6)
        Me.lblno.Name = "lblno"
        Me.lblno.Size = New System.Drawing.Size(0, 18)
        Me.lblno.TabIndex = 145
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbopt2)
        Me.GroupBox2.Controls.Add(Me.rbopt1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(114, 91)
        Me.GroupBox2.TabIndex = 157
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "     Type"
        '
        'rbopt2
        '
        Me.rbopt2.AutoSize = True
        Me.rbopt2.BackColor = System.Drawing.Color.Transparent
        Me.rbopt2.Font = New System.Drawing.Font("Cambria", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbopt2.ForeColor = System.Drawing.Color.Lime
        Me.rbopt2.Location = New System.Drawing.Point(6, 53)
        Me.rbopt2.Name = "rbopt2"
        Me.rbopt2.Size = New System.Drawing.Size(103, 27)
        Me.rbopt2.TabIndex = 100
        Me.rbopt2.TabStop = True
        Me.rbopt2.Text = "Form 8 B"
        Me.rbopt2.UseVisualStyleBackColor = False
        '
        'rbopt1
        '
        Me.rbopt1.AutoSize = True
        Me.rbopt1.BackColor = System.Drawing.Color.Transparent
        Me.rbopt1.Font = New System.Drawing.Font("Cambria", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbopt1.ForeColor = System.Drawing.Color.Yellow
        Me.rbopt1.Location = New System.Drawing.Point(11, 21)
        Me.rbopt1.Name = "rbopt1"
        Me.rbopt1.Size = New System.Drawing.Size(87, 27)
        Me.rbopt1.TabIndex = 99
        Me.rbopt1.TabStop = True
        Me.rbopt1.Text = "Form 8"
        Me.rbopt1.UseVisualStyleBackColor = False
        '
        'dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnRemove, Me.colItemSlno, Me.colManufacturar, Me.col, Me.colSlno, Me.colCapacity, Me.colGuaranty, Me.colPrice, Me.colTax, Me.colTaxAmt, Me.colNetAmt, Me.colStampDate, Me.colcert, Me.colwarantystatus, Me.colmin, Me.colmax, Me.Colsensi})
        Me.dgv.Enabled = False
        Me.dgv.Location = New System.Drawing.Point(2, 225)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(1021, 169)
        Me.dgv.TabIndex = 211
        '
        'btnRemove
        '
        Me.btnRemove.DataPropertyName = "btnRemove"
        Me.btnRemove.HeaderText = ""
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.ReadOnly = True
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseColumnTextForButtonValue = True
        Me.btnRemove.Width = 60
        '
        'colItemSlno
        '
        Me.colItemSlno.HeaderText = "Slno"
        Me.colItemSlno.Name = "colItemSlno"
        Me.colItemSlno.ReadOnly = True
        Me.colItemSlno.Width = 50
        '
        'colManufacturar
        '
        Me.colManufacturar.HeaderText = "Make"
        Me.colManufacturar.Name = "colManufacturar"
        Me.colManufacturar.ReadOnly = True
        Me.colManufacturar.Width = 125
        '
        'col
        '
        Me.col.HeaderText = "Model"
        Me.col.Name = "col"
        Me.col.ReadOnly = True
        Me.col.Width = 125
        '
        'colSlno
        '
        Me.colSlno.HeaderText = "MeSlNo"
        Me.colSlno.Name = "colSlno"
        Me.colSlno.ReadOnly = True
        Me.colSlno.Width = 125
        '
        'colCapacity
        '
        Me.colCapacity.HeaderText = "Capacity"
        Me.colCapacity.Name = "colCapacity"
        Me.colCapacity.ReadOnly = True
        Me.colCapacity.Width = 70
        '
        'colGuaranty
        '
        Me.colGuaranty.HeaderText = "Guaranty"
        Me.colGuaranty.Name = "colGuaranty"
        Me.colGuaranty.ReadOnly = True
        Me.colGuaranty.Width = 70
        '
        'colPrice
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle2
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.ReadOnly = True
        '
        'colTax
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colTax.DefaultCellStyle = DataGridViewCellStyle3
        Me.colTax.HeaderText = "Tax(%)"
        Me.colTax.Name = "colTax"
        Me.colTax.ReadOnly = True
        Me.colTax.Width = 60
        '
        'colTaxAmt
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colTaxAmt.DefaultCellStyle = DataGridViewCellStyle4
        Me.colTaxAmt.HeaderText = "Tax"
        Me.colTaxAmt.Name = "colTaxAmt"
        Me.colTaxAmt.ReadOnly = True
        '
        'colNetAmt
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colNetAmt.DefaultCellStyle = DataGridViewCellStyle5
        Me.colNetAmt.HeaderText = "Net Value"
        Me.colNetAmt.Name = "colNetAmt"
        Me.colNetAmt.ReadOnly = True
        '
        'colStampDate
        '
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colStampDate.DefaultCellStyle = DataGridViewCellStyle6
        Me.colStampDate.HeaderText = "Stamped Date"
        Me.colStampDate.Name = "colStampDate"
        Me.colStampDate.ReadOnly = True
        Me.colStampDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colcert
        '
        Me.colcert.HeaderText = "CertNo"
        Me.colcert.Name = "colcert"
        Me.colcert.ReadOnly = True
        '
        'colwarantystatus
        '
        Me.colwarantystatus.HeaderText = "WarrantyStatus"
        Me.colwarantystatus.Name = "colwarantystatus"
        Me.colwarantystatus.ReadOnly = True
        '
        'colmin
        '
        Me.colmin.HeaderText = "Minvalue"
        Me.colmin.Name = "colmin"
        Me.colmin.ReadOnly = True
        '
        'colmax
        '
        Me.colmax.HeaderText = "Max Value"
        Me.colmax.Name = "colmax"
        Me.colmax.ReadOnly = True
        '
        'Colsensi
        '
        Me.Colsensi.HeaderText = "Sensitivity"
        Me.Colsensi.Name = "Colsensi"
        Me.Colsensi.ReadOnly = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(0, 29)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(55, 22)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Cash"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(75, 30)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(72, 22)
        Me.rb2.TabIndex = 1
        Me.rb2.TabStop = True
        Me.rb2.Text = "Cheque"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(151, 31)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(55, 22)
        Me.rb3.TabIndex = 2
        Me.rb3.TabStop = True
        Me.rb3.Text = "Cash"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(75, 14)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(97, 18)
        Me.Label45.TabIndex = 78
        Me.Label45.Text = "Through Bank"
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
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(2, 64)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(56, 22)
        Me.rb4.TabIndex = 213
        Me.rb4.TabStop = True
        Me.rb4.Text = "Both"
        Me.rb4.UseVisualStyleBackColor = True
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
        Me.rb6.Size = New System.Drawing.Size(55, 22)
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
        Me.rb5.Size = New System.Drawing.Size(72, 22)
        Me.rb5.TabIndex = 3
        Me.rb5.TabStop = True
        Me.rb5.Text = "Cheque"
        Me.rb5.UseVisualStyleBackColor = True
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
        Me.GroupBox8.Location = New System.Drawing.Point(201, 425)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(209, 125)
        Me.GroupBox8.TabIndex = 217
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Mode of Payment"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(56, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 18)
        Me.Label4.TabIndex = 230
        Me.Label4.Text = "Invoice No:"
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(135, 44)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(75, 23)
        Me.btnsearch.TabIndex = 231
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'SalesReturnDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 582)
        Me.Controls.Add(Me.btnsearch)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.cboSaleType)
        Me.Controls.Add(Me.txtFright)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.cmbstate)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.cmbchoice)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.cboexchange)
        Me.Controls.Add(Me.txtTaxAmt)
        Me.Controls.Add(Me.txtCess)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.txtdiscount)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtoldbalance)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cboexecutive)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.dtpPaydate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgv)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "SalesReturnDetails"
        Me.Text = "SalesReturnDetails"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboSaleType As System.Windows.Forms.ComboBox
    Friend WithEvents txtFright As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cmbstate As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmbchoice As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cboexchange As System.Windows.Forms.ComboBox
    Friend WithEvents txtTaxAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtCess As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtdiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtoldbalance As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBillAmt As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtinstallamt As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cbomode As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtpayday As System.Windows.Forms.ComboBox
    Friend WithEvents txtBalAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtcno As System.Windows.Forms.TextBox
    Friend WithEvents txtcamt As System.Windows.Forms.TextBox
    Friend WithEvents txtPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboaccno As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cbobranch As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtpchdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbobank As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboexecutive As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtpPaydate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtlmoregion As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtpanchayath As System.Windows.Forms.TextBox
    Friend WithEvents txtlmo As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txttin As System.Windows.Forms.TextBox
    Friend WithEvents txtcst As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblno As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbopt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbopt1 As System.Windows.Forms.RadioButton
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colItemSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colManufacturar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCapacity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGuaranty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNetAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStampDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwarantystatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colsensi As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
