Partial Class Receipt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle12 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colstation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colincharge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPaydate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPayment1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBalAmt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsstate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colchno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colchdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltobank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbranch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colaccno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cb1 = New System.Windows.Forms.CheckBox()
        Me.txtincharge = New System.Windows.Forms.TextBox()
        Me.dtpPaydate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpcdate = New System.Windows.Forms.DateTimePicker()
        Me.txtcamt = New System.Windows.Forms.TextBox()
        Me.txtPayment = New System.Windows.Forms.TextBox()
        Me.txttotalbal = New System.Windows.Forms.TextBox()
        Me.txtcno = New System.Windows.Forms.TextBox()
        Me.txtbank = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txttotalpaid = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbostation = New System.Windows.Forms.TextBox()
        Me.txtcheque = New System.Windows.Forms.TextBox()
        Me.txtcinhand = New System.Windows.Forms.TextBox()
        Me.txt2 = New System.Windows.Forms.TextBox()
        Me.cbobranch = New System.Windows.Forms.ComboBox()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtaccno = New System.Windows.Forms.ComboBox()
        Me.txttobank = New System.Windows.Forms.ComboBox()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.gbxmode = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnPay = New System.Windows.Forms.Button()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtaccno1 = New System.Windows.Forms.TextBox()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.txttobank1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblid = New System.Windows.Forms.Label()
        Me.btnmodify = New System.Windows.Forms.Button()
        Me.txtBalance = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txttotalamount = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtactual = New System.Windows.Forms.TextBox()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.txtoeid = New System.Windows.Forms.TextBox()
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
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.SuspendLayout()
        'dgv1
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv1.BackgroundColor = System.Drawing.Color.White
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.colid, Me.colstation, Me.colincharge, Me.colPaydate1, Me.colPayment1, Me.colcamt, Me.colBalAmt1, Me.colsid, Me.colsstate, Me.colbank, Me.colchno, Me.colchdate, Me.colmode, Me.coltobank, Me.colbranch, Me.colaccno})
        Me.dgv1.Location = New System.Drawing.Point(5, 238)
        Me.dgv1.Margin = New System.Windows.Forms.Padding(4)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.ReadOnly = True
        Me.dgv1.RowHeadersVisible = False
        Me.dgv1.Size = New System.Drawing.Size(924, 330)
        Me.dgv1.TabIndex = 0
        'btnselect
        Me.btnselect.HeaderText = ""
        Me.btnselect.Name = "btnselect"
        Me.btnselect.ReadOnly = True
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        Me.btnselect.Width = 80
        'colid
        Me.colid.HeaderText = "Id"
        Me.colid.Name = "colid"
        Me.colid.ReadOnly = True
        Me.colid.Visible = False
        'colstation
        Me.colstation.HeaderText = "Purpose"
        Me.colstation.Name = "colstation"
        Me.colstation.ReadOnly = True
        Me.colstation.Width = 180
        'colincharge
        Me.colincharge.HeaderText = "Name"
        Me.colincharge.Name = "colincharge"
        Me.colincharge.ReadOnly = True
        'colPaydate1
        DataGridViewCellStyle7.Format = "D"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colPaydate1.DefaultCellStyle = DataGridViewCellStyle7
        Me.colPaydate1.HeaderText = "Pay Date"
        Me.colPaydate1.Name = "colPaydate1"
        Me.colPaydate1.ReadOnly = True
        Me.colPaydate1.Width = 130
        'colPayment1
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colPayment1.DefaultCellStyle = DataGridViewCellStyle4
        Me.colPayment1.HeaderText = "Payment"
        Me.colPayment1.Name = "colPayment1"
        Me.colPayment1.ReadOnly = True
        Me.colPayment1.Width = 180
        'colcamt
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colcamt.DefaultCellStyle = DataGridViewCellStyle5
        Me.colcamt.HeaderText = "Though Bank"
        Me.colcamt.Name = "colcamt"
        Me.colcamt.ReadOnly = True
        Me.colcamt.Width = 180
        'colBalAmt1
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colBalAmt1.DefaultCellStyle = DataGridViewCellStyle6
        Me.colBalAmt1.HeaderText = "Balance"
        Me.colBalAmt1.Name = "colBalAmt1"
        Me.colBalAmt1.ReadOnly = True
        Me.colBalAmt1.Visible = False
        Me.colBalAmt1.Width = 200
        'colsid
        Me.colsid.HeaderText = "sid"
        Me.colsid.Name = "colsid"
        Me.colsid.ReadOnly = True
        Me.colsid.Visible = False
        'colsstate
        Me.colsstate.HeaderText = "state"
        Me.colsstate.Name = "colsstate"
        Me.colsstate.ReadOnly = True
        Me.colsstate.Visible = False
        'colbank
        Me.colbank.HeaderText = "Bank Name"
        Me.colbank.Name = "colbank"
        Me.colbank.ReadOnly = True
        Me.colbank.Width = 140
        'colchno
        Me.colchno.HeaderText = "Cheque no."
        Me.colchno.Name = "colchno"
        Me.colchno.ReadOnly = True
        'colchdate
        Me.colchdate.HeaderText = "Cheque Date"
        Me.colchdate.Name = "colchdate"
        Me.colchdate.ReadOnly = True
        'colmode
        Me.colmode.HeaderText = "Mode"
        Me.colmode.Name = "colmode"
        Me.colmode.ReadOnly = True
        Me.colmode.Width = 120
        'coltobank
        Me.coltobank.HeaderText = "To Bank"
        Me.coltobank.Name = "coltobank"
        Me.coltobank.ReadOnly = True
        'colbranch
        Me.colbranch.HeaderText = "Branch"
        Me.colbranch.Name = "colbranch"
        Me.colbranch.ReadOnly = True
        Me.colbranch.Width = 120
        'colaccno
        Me.colaccno.HeaderText = "Account No"
        Me.colaccno.Name = "colaccno"
        Me.colaccno.ReadOnly = True
        'cb1
        Me.cb1.AutoSize = True
        Me.cb1.Location = New System.Drawing.Point(863, 14)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(15, 14)
        Me.cb1.TabIndex = 90
        Me.cb1.UseVisualStyleBackColor = True
        Me.cb1.Visible = False
        'txtincharge
        Me.txtincharge.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtincharge.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtincharge.Location = New System.Drawing.Point(113, 33)
        Me.txtincharge.Margin = New System.Windows.Forms.Padding(4)
        Me.txtincharge.Name = "txtincharge"
        Me.txtincharge.Size = New System.Drawing.Size(276, 26)
        Me.txtincharge.TabIndex = 2
        'dtpPaydate
        Me.dtpPaydate.Location = New System.Drawing.Point(739, 8)
        Me.dtpPaydate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpPaydate.Name = "dtpPaydate"
        Me.dtpPaydate.Size = New System.Drawing.Size(120, 26)
        Me.dtpPaydate.TabIndex = 2
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(577, 592)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 18)
        Me.Label3.TabIndex = 150
        Me.Label3.Text = "Balance :"
        Me.Label3.Visible = False
        'dtpcdate
        Me.dtpcdate.Location = New System.Drawing.Point(482, 61)
        Me.dtpcdate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpcdate.Name = "dtpcdate"
        Me.dtpcdate.Size = New System.Drawing.Size(165, 26)
        Me.dtpcdate.TabIndex = 104
        'txtcamt
        Me.txtcamt.Location = New System.Drawing.Point(740, 71)
        Me.txtcamt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcamt.Name = "txtcamt"
        Me.txtcamt.Size = New System.Drawing.Size(120, 26)
        Me.txtcamt.TabIndex = 100
        'txtPayment
        Me.txtPayment.Location = New System.Drawing.Point(740, 42)
        Me.txtPayment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.Size = New System.Drawing.Size(120, 26)
        Me.txtPayment.TabIndex = 98
        'txttotalbal
        Me.txttotalbal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txttotalbal.Location = New System.Drawing.Point(644, 588)
        Me.txttotalbal.Name = "txttotalbal"
        Me.txttotalbal.ReadOnly = True
        Me.txttotalbal.Size = New System.Drawing.Size(179, 26)
        Me.txttotalbal.TabIndex = 151
        Me.txttotalbal.Visible = False
        'txtcno
        Me.txtcno.Location = New System.Drawing.Point(480, 34)
        Me.txtcno.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcno.Name = "txtcno"
        Me.txtcno.Size = New System.Drawing.Size(169, 26)
        Me.txtcno.TabIndex = 96
        'txtbank
        Me.txtbank.Location = New System.Drawing.Point(480, 7)
        Me.txtbank.Margin = New System.Windows.Forms.Padding(4)
        Me.txtbank.Name = "txtbank"
        Me.txtbank.Size = New System.Drawing.Size(168, 26)
        Me.txtbank.TabIndex = 94
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(297, 592)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 18)
        Me.Label2.TabIndex = 153
        Me.Label2.Text = "Total Payment :"
        Me.Label2.Visible = False
        'txttotalpaid
        Me.txttotalpaid.Location = New System.Drawing.Point(406, 588)
        Me.txttotalpaid.Name = "txttotalpaid"
        Me.txttotalpaid.ReadOnly = True
        Me.txttotalpaid.Size = New System.Drawing.Size(167, 26)
        Me.txttotalpaid.TabIndex = 152
        Me.txttotalpaid.Visible = False
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.dtpcdate)
        Me.Panel2.Controls.Add(Me.txtcamt)
        Me.Panel2.Controls.Add(Me.txtPayment)
        Me.Panel2.Controls.Add(Me.txtincharge)
        Me.Panel2.Controls.Add(Me.txtcno)
        Me.Panel2.Controls.Add(Me.txtbank)
        Me.Panel2.Controls.Add(Me.cb1)
        Me.Panel2.Controls.Add(Me.dtpPaydate)
        Me.Panel2.Controls.Add(Me.PanelEx1)
        Me.Panel2.Location = New System.Drawing.Point(5, 35)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(926, 201)
        Me.Panel2.TabIndex = 146
        'PanelEx1
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.Controls.Add(Me.Label8)
        Me.PanelEx1.Controls.Add(Me.cbostation)
        Me.PanelEx1.Controls.Add(Me.txtcheque)
        Me.PanelEx1.Controls.Add(Me.txtcinhand)
        Me.PanelEx1.Controls.Add(Me.txt2)
        Me.PanelEx1.Controls.Add(Me.cbobranch)
        Me.PanelEx1.Controls.Add(Me.txt1)
        Me.PanelEx1.Controls.Add(Me.Label17)
        Me.PanelEx1.Controls.Add(Me.txtaccno)
        Me.PanelEx1.Controls.Add(Me.txttobank)
        Me.PanelEx1.Controls.Add(Me.btnrefresh)
        Me.PanelEx1.Controls.Add(Me.Label12)
        Me.PanelEx1.Controls.Add(Me.gbxmode)
        Me.PanelEx1.Controls.Add(Me.Label16)
        Me.PanelEx1.Controls.Add(Me.btnPay)
        Me.PanelEx1.Controls.Add(Me.btndelete)
        Me.PanelEx1.Controls.Add(Me.Label15)
        Me.PanelEx1.Controls.Add(Me.GroupBox5)
        Me.PanelEx1.Controls.Add(Me.Label5)
        Me.PanelEx1.Controls.Add(Me.Label14)
        Me.PanelEx1.Controls.Add(Me.Label10)
        Me.PanelEx1.Controls.Add(Me.Label4)
        Me.PanelEx1.Controls.Add(Me.Label13)
        Me.PanelEx1.Controls.Add(Me.Label6)
        Me.PanelEx1.Controls.Add(Me.lblid)
        Me.PanelEx1.Controls.Add(Me.btnmodify)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(924, 199)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 150
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(3, 180)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(418, 18)
        Me.Label8.TabIndex = 191
        Me.Label8.Text = "Click Select Button Corresponding to the Record to Modify/Delete"
        'cbostation
        Me.cbostation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbostation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbostation.Location = New System.Drawing.Point(113, 6)
        Me.cbostation.Margin = New System.Windows.Forms.Padding(4)
        Me.cbostation.Name = "cbostation"
        Me.cbostation.Size = New System.Drawing.Size(276, 26)
        Me.cbostation.TabIndex = 1
        'txtcheque
        Me.txtcheque.Location = New System.Drawing.Point(817, 124)
        Me.txtcheque.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcheque.Name = "txtcheque"
        Me.txtcheque.Size = New System.Drawing.Size(65, 26)
        Me.txtcheque.TabIndex = 190
        Me.txtcheque.Visible = False
        'txtcinhand
        Me.txtcinhand.Location = New System.Drawing.Point(817, 97)
        Me.txtcinhand.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcinhand.Name = "txtcinhand"
        Me.txtcinhand.Size = New System.Drawing.Size(65, 26)
        Me.txtcinhand.TabIndex = 189
        Me.txtcinhand.Visible = False
        'txt2
        Me.txt2.Location = New System.Drawing.Point(739, 123)
        Me.txt2.Margin = New System.Windows.Forms.Padding(4)
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(65, 26)
        Me.txt2.TabIndex = 152
        Me.txt2.Visible = False
        'cbobranch
        Me.cbobranch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbobranch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbobranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobranch.FormattingEnabled = True
        Me.cbobranch.Location = New System.Drawing.Point(479, 116)
        Me.cbobranch.Name = "cbobranch"
        Me.cbobranch.Size = New System.Drawing.Size(169, 26)
        Me.cbobranch.TabIndex = 188
        'txt1
        Me.txt1.Location = New System.Drawing.Point(739, 96)
        Me.txt1.Margin = New System.Windows.Forms.Padding(4)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(65, 26)
        Me.txt1.TabIndex = 151
        Me.txt1.Visible = False
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(418, 119)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 18)
        Me.Label17.TabIndex = 187
        Me.Label17.Text = "Branch:"
        'txtaccno
        Me.txtaccno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtaccno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtaccno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtaccno.FormattingEnabled = True
        Me.txtaccno.Location = New System.Drawing.Point(479, 143)
        Me.txtaccno.Name = "txtaccno"
        Me.txtaccno.Size = New System.Drawing.Size(169, 26)
        Me.txtaccno.TabIndex = 186
        'txttobank
        Me.txttobank.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txttobank.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txttobank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txttobank.FormattingEnabled = True
        Me.txttobank.Location = New System.Drawing.Point(479, 89)
        Me.txttobank.Name = "txttobank"
        Me.txttobank.Size = New System.Drawing.Size(169, 26)
        Me.txttobank.TabIndex = 185
        'btnrefresh
        Me.btnrefresh.Location = New System.Drawing.Point(848, 150)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(69, 27)
        Me.btnrefresh.TabIndex = 149
        Me.btnrefresh.Text = "Refresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(665, 75)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 18)
        Me.Label12.TabIndex = 101
        Me.Label12.Text = "Bank Amt :"
        'gbxmode
        Me.gbxmode.AutoSize = True
        Me.gbxmode.BackColor = System.Drawing.Color.Transparent
        Me.gbxmode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gbxmode.Location = New System.Drawing.Point(695, 11)
        Me.gbxmode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.gbxmode.Name = "gbxmode"
        Me.gbxmode.Size = New System.Drawing.Size(44, 18)
        Me.gbxmode.TabIndex = 29
        Me.gbxmode.Text = "Date :"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(392, 148)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 18)
        Me.Label16.TabIndex = 147
        Me.Label16.Text = "Account No:"
        'btnPay
        Me.btnPay.Location = New System.Drawing.Point(659, 150)
        Me.btnPay.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPay.Name = "btnPay"
        Me.btnPay.Size = New System.Drawing.Size(52, 27)
        Me.btnPay.TabIndex = 3
        Me.btnPay.Text = "Pay"
        Me.btnPay.UseVisualStyleBackColor = True
        'btndelete
        Me.btndelete.Location = New System.Drawing.Point(779, 150)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(69, 27)
        Me.btndelete.TabIndex = 92
        Me.btndelete.Text = "Delete"
        Me.btndelete.UseVisualStyleBackColor = True
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(409, 93)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 18)
        Me.Label15.TabIndex = 145
        Me.Label15.Text = "To Bank :"
        'GroupBox5
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.ExpandablePanel1)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.txtaccno1)
        Me.GroupBox5.Controls.Add(Me.rb4)
        Me.GroupBox5.Controls.Add(Me.txttobank1)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.rb2)
        Me.GroupBox5.Controls.Add(Me.rb3)
        Me.GroupBox5.Controls.Add(Me.rb1)
        Me.GroupBox5.Location = New System.Drawing.Point(-1, 59)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(391, 115)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Payment Mode"
        'ExpandablePanel1
        Me.ExpandablePanel1.AnimationTime = 500
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ExpandablePanel1.Controls.Add(Me.rb6)
        Me.ExpandablePanel1.Controls.Add(Me.rb5)
        Me.ExpandablePanel1.Location = New System.Drawing.Point(229, 56)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(137, 55)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 149
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.ExpandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedText
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "Select Anyone"
        'rb6
        Me.rb6.AutoSize = True
        Me.rb6.Location = New System.Drawing.Point(74, 28)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(55, 22)
        Me.rb6.TabIndex = 4
        Me.rb6.TabStop = True
        Me.rb6.Text = "Cash"
        Me.rb6.UseVisualStyleBackColor = True
        'rb5
        Me.rb5.AutoSize = True
        Me.rb5.Location = New System.Drawing.Point(3, 28)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(72, 22)
        Me.rb5.TabIndex = 3
        Me.rb5.TabStop = True
        Me.rb5.Text = "Cheque"
        Me.rb5.UseVisualStyleBackColor = True
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(5, 25)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 18)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Cash in Hand"
        'txtaccno1
        Me.txtaccno1.Location = New System.Drawing.Point(5, 81)
        Me.txtaccno1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtaccno1.Name = "txtaccno1"
        Me.txtaccno1.Size = New System.Drawing.Size(39, 26)
        Me.txtaccno1.TabIndex = 148
        Me.txtaccno1.Visible = False
        'rb4
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(248, 31)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(56, 22)
        Me.rb4.TabIndex = 141
        Me.rb4.TabStop = True
        Me.rb4.Text = "Both"
        Me.rb4.UseVisualStyleBackColor = True
        'txttobank1
        Me.txttobank1.Location = New System.Drawing.Point(52, 81)
        Me.txttobank1.Margin = New System.Windows.Forms.Padding(4)
        Me.txttobank1.Name = "txttobank1"
        Me.txttobank1.Size = New System.Drawing.Size(39, 26)
        Me.txttobank1.TabIndex = 146
        Me.txttobank1.Visible = False
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(131, 25)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 18)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Through Bank"
        'rb2
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(125, 45)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(72, 22)
        Me.rb2.TabIndex = 3
        Me.rb2.TabStop = True
        Me.rb2.Text = "Cheque"
        Me.rb2.UseVisualStyleBackColor = True
        'rb3
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(126, 72)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(55, 22)
        Me.rb3.TabIndex = 4
        Me.rb3.TabStop = True
        Me.rb3.Text = "Cash"
        Me.rb3.UseVisualStyleBackColor = True
        'rb1
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(4, 41)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(55, 22)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Cash"
        Me.rb1.UseVisualStyleBackColor = True
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(429, 11)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 18)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "Bank :"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(43, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 18)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "Purpose :"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(392, 38)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 18)
        Me.Label10.TabIndex = 97
        Me.Label10.Text = "Cheque No. :"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(61, 36)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 18)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Name:"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(387, 65)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 18)
        Me.Label13.TabIndex = 105
        Me.Label13.Text = "Cheque Date :"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(669, 45)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 18)
        Me.Label6.TabIndex = 99
        Me.Label6.Text = "Payment :"
        'lblid
        Me.lblid.AutoSize = True
        Me.lblid.BackColor = System.Drawing.Color.Transparent
        Me.lblid.Location = New System.Drawing.Point(866, 79)
        Me.lblid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(16, 18)
        Me.lblid.TabIndex = 103
        Me.lblid.Text = "0"
        'btnmodify
        Me.btnmodify.Location = New System.Drawing.Point(711, 150)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(69, 27)
        Me.btnmodify.TabIndex = 102
        Me.btnmodify.Text = "Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        'txtBalance
        Me.txtBalance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBalance.Location = New System.Drawing.Point(763, 6)
        Me.txtBalance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.ReadOnly = True
        Me.txtBalance.Size = New System.Drawing.Size(167, 26)
        Me.txtBalance.TabIndex = 28
        Me.txtBalance.Visible = False
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(698, 9)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 18)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Balance :"
        Me.Label7.Visible = False
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(15, 592)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 18)
        Me.Label9.TabIndex = 155
        Me.Label9.Text = "Total Amount :"
        Me.Label9.Visible = False
        'txttotalamount
        Me.txttotalamount.Location = New System.Drawing.Point(121, 588)
        Me.txttotalamount.Name = "txttotalamount"
        Me.txttotalamount.ReadOnly = True
        Me.txttotalamount.Size = New System.Drawing.Size(173, 26)
        Me.txttotalamount.TabIndex = 154
        Me.txttotalamount.Visible = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 25)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "Receipt"
        'txtactual
        Me.txtactual.Location = New System.Drawing.Point(310, 6)
        Me.txtactual.Margin = New System.Windows.Forms.Padding(4)
        Me.txtactual.Name = "txtactual"
        Me.txtactual.Size = New System.Drawing.Size(169, 26)
        Me.txtactual.TabIndex = 148
        Me.txtactual.Visible = False
        'txtid
        Me.txtid.Location = New System.Drawing.Point(176, 3)
        Me.txtid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(56, 26)
        Me.txtid.TabIndex = 156
        Me.txtid.Visible = False
        'PanelEx2
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.Controls.Add(Me.Label3)
        Me.PanelEx2.Controls.Add(Me.txtid)
        Me.PanelEx2.Controls.Add(Me.txtfyear)
        Me.PanelEx2.Controls.Add(Me.Label2)
        Me.PanelEx2.Controls.Add(Me.txtoeid)
        Me.PanelEx2.Controls.Add(Me.dgv1)
        Me.PanelEx2.Controls.Add(Me.Label1)
        Me.PanelEx2.Controls.Add(Me.Label9)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(938, 619)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 1
        'txtfyear
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(92, 4)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(79, 26)
        Me.txtfyear.TabIndex = 195
        'txtoeid
        Me.txtoeid.Location = New System.Drawing.Point(233, 4)
        Me.txtoeid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtoeid.Name = "txtoeid"
        Me.txtoeid.Size = New System.Drawing.Size(65, 26)
        Me.txtoeid.TabIndex = 191
        Me.txtoeid.Visible = False
        'DataGridViewTextBoxColumn1
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn1.HeaderText = "Distributer"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 167
        'DataGridViewTextBoxColumn2
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn2.HeaderText = "Pay Date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 166
        'DataGridViewTextBoxColumn3
        DataGridViewCellStyle10.Format = "C1"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn3.HeaderText = "Payment"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 167
        'DataGridViewTextBoxColumn4
        DataGridViewCellStyle11.Format = "C1"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn4.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 166
        'DataGridViewTextBoxColumn5
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn5.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 200
        'DataGridViewTextBoxColumn6
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn6.HeaderText = "sid"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 200
        'DataGridViewTextBoxColumn7
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn7.HeaderText = "state"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 200
        'DataGridViewTextBoxColumn8
        Me.DataGridViewTextBoxColumn8.HeaderText = "Bank Name"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        'DataGridViewTextBoxColumn9
        Me.DataGridViewTextBoxColumn9.HeaderText = "Cheque no."
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 140
        'DataGridViewTextBoxColumn10
        Me.DataGridViewTextBoxColumn10.HeaderText = "Cheque no."
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 140
        'DataGridViewTextBoxColumn11
        Me.DataGridViewTextBoxColumn11.HeaderText = "Cheque Date"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        'DataGridViewTextBoxColumn12
        Me.DataGridViewTextBoxColumn12.HeaderText = "Mode"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 120
        'DataGridViewTextBoxColumn13
        Me.DataGridViewTextBoxColumn13.HeaderText = "To Bank"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 120
        'DataGridViewTextBoxColumn14
        Me.DataGridViewTextBoxColumn14.HeaderText = "Account No"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        'DataGridViewTextBoxColumn15
        Me.DataGridViewTextBoxColumn15.HeaderText = "Account No"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 120
        'DataGridViewTextBoxColumn16
        Me.DataGridViewTextBoxColumn16.HeaderText = "Account No"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        'Receipt
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 619)
        Me.Controls.Add(Me.txttotalbal)
        Me.Controls.Add(Me.txttotalpaid)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txttotalamount)
        Me.Controls.Add(Me.txtactual)
        Me.Controls.Add(Me.txtBalance)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PanelEx2)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Receipt"
        Me.Text = "                                          "
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.ExpandablePanel1.PerformLayout()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
