<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class purchaseReturnDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(purchaseReturnDetails))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dtpcdate = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtPAmt = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.txtcno = New System.Windows.Forms.TextBox()
        Me.txtFright = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbstate = New System.Windows.Forms.ComboBox()
        Me.txtchamt = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cmbchoice = New System.Windows.Forms.ComboBox()
        Me.txtBillAmt = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtBAmt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtoldbalance = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboaccno = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbobranch = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cbobank = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.txtTAmt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.txtNetTax = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtdiscount = New System.Windows.Forms.TextBox()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSalesman = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDistributer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtppDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colItemSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colManufacturar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltaxamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colchoice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colstate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(757, 112)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 18)
        Me.Label27.TabIndex = 243
        Me.Label27.Text = "Specify State"
        '
        'dtpcdate
        '
        Me.dtpcdate.Location = New System.Drawing.Point(93, 138)
        Me.dtpcdate.Name = "dtpcdate"
        Me.dtpcdate.Size = New System.Drawing.Size(127, 26)
        Me.dtpcdate.TabIndex = 206
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(45, 146)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 18)
        Me.Label39.TabIndex = 205
        Me.Label39.Text = "Date :"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(284, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 21)
        Me.Label36.TabIndex = 197
        Me.Label36.Text = "Amount :"
        '
        'txtPAmt
        '
        Me.txtPAmt.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtPAmt.Location = New System.Drawing.Point(364, 83)
        Me.txtPAmt.Name = "txtPAmt"
        Me.txtPAmt.ReadOnly = True
        Me.txtPAmt.Size = New System.Drawing.Size(147, 26)
        Me.txtPAmt.TabIndex = 113
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ExpandablePanel1)
        Me.GroupBox1.Controls.Add(Me.rb4)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.rb3)
        Me.GroupBox1.Controls.Add(Me.rb2)
        Me.GroupBox1.Controls.Add(Me.rb1)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(250, 419)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(194, 128)
        Me.GroupBox1.TabIndex = 247
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mode of Payment"
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.AnimationTime = 500
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ExpandablePanel1.Controls.Add(Me.rb6)
        Me.ExpandablePanel1.Controls.Add(Me.rb5)
        Me.ExpandablePanel1.Location = New System.Drawing.Point(54, 61)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(137, 55)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 216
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
        Me.rb6.Location = New System.Drawing.Point(79, 29)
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
        Me.rb5.Location = New System.Drawing.Point(1, 26)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(72, 22)
        Me.rb5.TabIndex = 3
        Me.rb5.TabStop = True
        Me.rb5.Text = "Cheque"
        Me.rb5.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(1, 63)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(56, 22)
        Me.rb4.TabIndex = 215
        Me.rb4.TabStop = True
        Me.rb4.Text = "Both"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(74, 14)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(97, 18)
        Me.Label32.TabIndex = 78
        Me.Label32.Text = "Through Bank"
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(142, 30)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(55, 22)
        Me.rb3.TabIndex = 2
        Me.rb3.TabStop = True
        Me.rb3.Text = "Cash"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(71, 30)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(72, 22)
        Me.rb2.TabIndex = 1
        Me.rb2.TabStop = True
        Me.rb2.Text = "Cheque"
        Me.rb2.UseVisualStyleBackColor = True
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
        'txtcno
        '
        Me.txtcno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtcno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtcno.Location = New System.Drawing.Point(95, 106)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.Size = New System.Drawing.Size(125, 26)
        Me.txtcno.TabIndex = 98
        '
        'txtFright
        '
        Me.txtFright.Enabled = False
        Me.txtFright.Location = New System.Drawing.Point(102, 542)
        Me.txtFright.Name = "txtFright"
        Me.txtFright.Size = New System.Drawing.Size(145, 26)
        Me.txtFright.TabIndex = 246
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(45, 549)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 18)
        Me.Label28.TabIndex = 245
        Me.Label28.Text = "Fright :"
        '
        'cmbstate
        '
        Me.cmbstate.Enabled = False
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(750, 135)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(152, 26)
        Me.cmbstate.TabIndex = 244
        '
        'txtchamt
        '
        Me.txtchamt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtchamt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtchamt.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtchamt.Location = New System.Drawing.Point(364, 51)
        Me.txtchamt.Name = "txtchamt"
        Me.txtchamt.ReadOnly = True
        Me.txtchamt.Size = New System.Drawing.Size(147, 26)
        Me.txtchamt.TabIndex = 101
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(7, 107)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(82, 18)
        Me.Label38.TabIndex = 195
        Me.Label38.Text = "Cheque No :"
        '
        'cmbchoice
        '
        Me.cmbchoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbchoice.Enabled = False
        Me.cmbchoice.FormattingEnabled = True
        Me.cmbchoice.Items.AddRange(New Object() {"Local", "Other State"})
        Me.cmbchoice.Location = New System.Drawing.Point(622, 137)
        Me.cmbchoice.Name = "cmbchoice"
        Me.cmbchoice.Size = New System.Drawing.Size(121, 26)
        Me.cmbchoice.TabIndex = 242
        '
        'txtBillAmt
        '
        Me.txtBillAmt.BackColor = System.Drawing.SystemColors.MenuText
        Me.txtBillAmt.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillAmt.ForeColor = System.Drawing.SystemColors.Window
        Me.txtBillAmt.Location = New System.Drawing.Point(364, 18)
        Me.txtBillAmt.Name = "txtBillAmt"
        Me.txtBillAmt.ReadOnly = True
        Me.txtBillAmt.Size = New System.Drawing.Size(147, 27)
        Me.txtBillAmt.TabIndex = 209
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(42, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 18)
        Me.Label33.TabIndex = 204
        Me.Label33.Text = "Bank :"
        '
        'txtBAmt
        '
        Me.txtBAmt.Location = New System.Drawing.Point(364, 112)
        Me.txtBAmt.Name = "txtBAmt"
        Me.txtBAmt.ReadOnly = True
        Me.txtBAmt.Size = New System.Drawing.Size(147, 26)
        Me.txtBAmt.TabIndex = 115
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(255, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 18)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Paid amount :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(263, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 18)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Grant Total :"
        '
        'txtoldbalance
        '
        Me.txtoldbalance.Location = New System.Drawing.Point(102, 426)
        Me.txtoldbalance.Name = "txtoldbalance"
        Me.txtoldbalance.ReadOnly = True
        Me.txtoldbalance.Size = New System.Drawing.Size(145, 26)
        Me.txtoldbalance.TabIndex = 240
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(4, 83)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(85, 18)
        Me.Label35.TabIndex = 199
        Me.Label35.Text = "Account No:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(625, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 18)
        Me.Label26.TabIndex = 241
        Me.Label26.Text = "Brought From"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(6, 424)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 18)
        Me.Label23.TabIndex = 239
        Me.Label23.Text = "Old Balance :"
        '
        'cboaccno
        '
        Me.cboaccno.FormattingEnabled = True
        Me.cboaccno.Location = New System.Drawing.Point(95, 75)
        Me.cboaccno.Name = "cboaccno"
        Me.cboaccno.Size = New System.Drawing.Size(125, 26)
        Me.cboaccno.TabIndex = 201
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.txtBillAmt)
        Me.GroupBox3.Controls.Add(Me.dtpcdate)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.cbobranch)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.cboaccno)
        Me.GroupBox3.Controls.Add(Me.cbobank)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtBAmt)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtPAmt)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtchamt)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtcno)
        Me.GroupBox3.Location = New System.Drawing.Point(447, 418)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(524, 168)
        Me.GroupBox3.TabIndex = 233
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "                                                      Payment De" & _
            "tails"
        '
        'cbobranch
        '
        Me.cbobranch.FormattingEnabled = True
        Me.cbobranch.Location = New System.Drawing.Point(95, 44)
        Me.cbobranch.Name = "cbobranch"
        Me.cbobranch.Size = New System.Drawing.Size(125, 26)
        Me.cbobranch.TabIndex = 203
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(32, 48)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(57, 18)
        Me.Label34.TabIndex = 202
        Me.Label34.Text = "Branch:"
        '
        'cbobank
        '
        Me.cbobank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobank.Enabled = False
        Me.cbobank.FormattingEnabled = True
        Me.cbobank.Location = New System.Drawing.Point(95, 14)
        Me.cbobank.Name = "cbobank"
        Me.cbobank.Size = New System.Drawing.Size(125, 26)
        Me.cbobank.TabIndex = 200
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(86, -5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 18)
        Me.Label22.TabIndex = 109
        Me.Label22.Text = "Cheque Details "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(232, 116)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 18)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Balance Amount :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(-4, 135)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 18)
        Me.Label13.TabIndex = 231
        Me.Label13.Text = "Place/Address :"
        '
        'txtplace
        '
        Me.txtplace.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtplace.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtplace.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtplace.Location = New System.Drawing.Point(103, 131)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.ReadOnly = True
        Me.txtplace.Size = New System.Drawing.Size(202, 26)
        Me.txtplace.TabIndex = 232
        '
        'txtTAmt
        '
        Me.txtTAmt.Location = New System.Drawing.Point(102, 454)
        Me.txtTAmt.Name = "txtTAmt"
        Me.txtTAmt.ReadOnly = True
        Me.txtTAmt.Size = New System.Drawing.Size(145, 26)
        Me.txtTAmt.TabIndex = 230
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(32, 457)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 18)
        Me.Label10.TabIndex = 229
        Me.Label10.Text = "Net Amt :"
        '
        'dgv
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnRemove, Me.colItemSlno, Me.colManufacturar, Me.col, Me.colSlno, Me.colPrice, Me.coltaxamt, Me.colchoice, Me.colstate, Me.colSprice, Me.colStax})
        Me.dgv.Enabled = False
        Me.dgv.Location = New System.Drawing.Point(1, 169)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(973, 244)
        Me.dgv.TabIndex = 228
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btnsearch)
        Me.GroupBox2.Controls.Add(Me.txtsearch)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(247, 61)
        Me.GroupBox2.TabIndex = 238
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search by PNO"
        '
        'btnsearch
        '
        Me.btnsearch.BackgroundImage = CType(resources.GetObject("btnsearch.BackgroundImage"), System.Drawing.Image)
        Me.btnsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsearch.Location = New System.Drawing.Point(132, 26)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(106, 25)
        Me.btnsearch.TabIndex = 134
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'txtsearch
        '
        Me.txtsearch.Enabled = False
        Me.txtsearch.Location = New System.Drawing.Point(6, 26)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(114, 26)
        Me.txtsearch.TabIndex = 71
        '
        'txtNetTax
        '
        Me.txtNetTax.Location = New System.Drawing.Point(102, 482)
        Me.txtNetTax.Name = "txtNetTax"
        Me.txtNetTax.ReadOnly = True
        Me.txtNetTax.Size = New System.Drawing.Size(145, 26)
        Me.txtNetTax.TabIndex = 237
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(4, 486)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(92, 18)
        Me.Label18.TabIndex = 236
        Me.Label18.Text = "Net Tax Amt :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(26, 513)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 18)
        Me.Label17.TabIndex = 234
        Me.Label17.Text = "Discount :"
        '
        'txtdiscount
        '
        Me.txtdiscount.Enabled = False
        Me.txtdiscount.Location = New System.Drawing.Point(102, 513)
        Me.txtdiscount.Name = "txtdiscount"
        Me.txtdiscount.Size = New System.Drawing.Size(145, 26)
        Me.txtdiscount.TabIndex = 235
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtRemarks.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtRemarks.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtRemarks.Location = New System.Drawing.Point(450, 135)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ReadOnly = True
        Me.txtRemarks.Size = New System.Drawing.Size(169, 26)
        Me.txtRemarks.TabIndex = 227
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(367, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 18)
        Me.Label6.TabIndex = 226
        Me.Label6.Text = "Remarks :"
        '
        'txtSalesman
        '
        Me.txtSalesman.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSalesman.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSalesman.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtSalesman.Location = New System.Drawing.Point(450, 104)
        Me.txtSalesman.Name = "txtSalesman"
        Me.txtSalesman.ReadOnly = True
        Me.txtSalesman.Size = New System.Drawing.Size(169, 26)
        Me.txtSalesman.TabIndex = 225
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(313, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 18)
        Me.Label5.TabIndex = 224
        Me.Label5.Text = "Mode of Delivery :"
        '
        'txtDistributer
        '
        Me.txtDistributer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtDistributer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtDistributer.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtDistributer.Location = New System.Drawing.Point(103, 104)
        Me.txtDistributer.Name = "txtDistributer"
        Me.txtDistributer.ReadOnly = True
        Me.txtDistributer.Size = New System.Drawing.Size(202, 26)
        Me.txtDistributer.TabIndex = 223
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(15, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(183, 18)
        Me.Label4.TabIndex = 222
        Me.Label4.Text = "Distributer / Manufacturer :"
        '
        'dtppDate
        '
        Me.dtppDate.Enabled = False
        Me.dtppDate.Location = New System.Drawing.Point(688, 73)
        Me.dtppDate.Name = "dtppDate"
        Me.dtppDate.Size = New System.Drawing.Size(134, 26)
        Me.dtppDate.TabIndex = 221
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(577, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 18)
        Me.Label3.TabIndex = 220
        Me.Label3.Text = "Purchase Date :"
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtInvoiceNo.Location = New System.Drawing.Point(104, 77)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.ReadOnly = True
        Me.txtInvoiceNo.Size = New System.Drawing.Size(114, 26)
        Me.txtInvoiceNo.TabIndex = 219
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(44, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 18)
        Me.Label2.TabIndex = 218
        Me.Label2.Text = "Bill No :"
        '
        'btnRemove
        '
        Me.btnRemove.DataPropertyName = "btnRemove"
        Me.btnRemove.FillWeight = 0.275598!
        Me.btnRemove.HeaderText = ""
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.ReadOnly = True
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseColumnTextForButtonValue = True
        Me.btnRemove.Width = 80
        '
        'colItemSlno
        '
        Me.colItemSlno.DataPropertyName = "colItemSlno"
        Me.colItemSlno.FillWeight = 0.06717703!
        Me.colItemSlno.HeaderText = "Slno"
        Me.colItemSlno.Name = "colItemSlno"
        Me.colItemSlno.ReadOnly = True
        Me.colItemSlno.Width = 50
        '
        'colManufacturar
        '
        Me.colManufacturar.FillWeight = 3.403923!
        Me.colManufacturar.HeaderText = "Make"
        Me.colManufacturar.Name = "colManufacturar"
        Me.colManufacturar.ReadOnly = True
        Me.colManufacturar.Width = 200
        '
        'col
        '
        Me.col.FillWeight = 21.97848!
        Me.col.HeaderText = "Model"
        Me.col.Name = "col"
        Me.col.ReadOnly = True
        Me.col.Width = 200
        '
        'colSlno
        '
        Me.colSlno.FillWeight = 143.9514!
        Me.colSlno.HeaderText = "MeSlNo"
        Me.colSlno.Name = "colSlno"
        Me.colSlno.ReadOnly = True
        Me.colSlno.Width = 200
        '
        'colPrice
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle2
        Me.colPrice.FillWeight = 174.9935!
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.ReadOnly = True
        Me.colPrice.Width = 120
        '
        'coltaxamt
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.coltaxamt.DefaultCellStyle = DataGridViewCellStyle3
        Me.coltaxamt.FillWeight = 355.33!
        Me.coltaxamt.HeaderText = "TaxAmount"
        Me.coltaxamt.Name = "coltaxamt"
        Me.coltaxamt.ReadOnly = True
        Me.coltaxamt.Width = 120
        '
        'colchoice
        '
        Me.colchoice.HeaderText = "Choice"
        Me.colchoice.Name = "colchoice"
        Me.colchoice.ReadOnly = True
        '
        'colstate
        '
        Me.colstate.HeaderText = "State"
        Me.colstate.Name = "colstate"
        Me.colstate.ReadOnly = True
        '
        'colSprice
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colSprice.DefaultCellStyle = DataGridViewCellStyle4
        Me.colSprice.HeaderText = "Selling price"
        Me.colSprice.Name = "colSprice"
        Me.colSprice.ReadOnly = True
        '
        'colStax
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colStax.DefaultCellStyle = DataGridViewCellStyle5
        Me.colStax.HeaderText = "Sales Tax"
        Me.colStax.Name = "colStax"
        Me.colStax.ReadOnly = True
        '
        'purchaseReturnDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 596)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtFright)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cmbstate)
        Me.Controls.Add(Me.cmbchoice)
        Me.Controls.Add(Me.txtoldbalance)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtplace)
        Me.Controls.Add(Me.txtTAmt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtNetTax)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtdiscount)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSalesman)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDistributer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtppDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "purchaseReturnDetails"
        Me.Text = "purchaseReturnDetails"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dtpcdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtPAmt As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtcno As System.Windows.Forms.TextBox
    Friend WithEvents txtFright As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbstate As System.Windows.Forms.ComboBox
    Friend WithEvents txtchamt As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cmbchoice As System.Windows.Forms.ComboBox
    Friend WithEvents txtBillAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtBAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtoldbalance As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboaccno As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbobranch As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cbobank As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents txtTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents txtNetTax As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtdiscount As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSalesman As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDistributer As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtppDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colItemSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colManufacturar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltaxamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colchoice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colstate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStax As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
