Partial Class Form1
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnbrows = New System.Windows.Forms.Button()
        Me.txtdbpath = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtddbpath = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbNull = New System.Windows.Forms.RadioButton()
        Me.rbDefault = New System.Windows.Forms.RadioButton()
        Me.rbDataType = New System.Windows.Forms.RadioButton()
        Me.rbColumn = New System.Windows.Forms.RadioButton()
        Me.rbTable = New System.Windows.Forms.RadioButton()
        Me.ButtonX4 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX()
        Me.lst1 = New System.Windows.Forms.ListBox()
        Me.lst2 = New System.Windows.Forms.ListBox()
        Me.lst3 = New System.Windows.Forms.ListBox()
        Me.txtTbl = New System.Windows.Forms.TextBox()
        Me.lblL1 = New System.Windows.Forms.Label()
        Me.lblL2 = New System.Windows.Forms.Label()
        Me.lblL3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX()
        Me.txtDays = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbU = New System.Windows.Forms.RadioButton()
        Me.rbw = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUid = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtComp = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.cmbTable = New System.Windows.Forms.ComboBox()
        Me.cmbColomn = New System.Windows.Forms.ComboBox()
        Me.ButtonX7 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX8 = New DevComponents.DotNetBar.ButtonX()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lst4 = New System.Windows.Forms.ListBox()
        Me.lblL4 = New System.Windows.Forms.Label()
        Me.btnColDel = New DevComponents.DotNetBar.ButtonX()
        Me.btnTblDel = New DevComponents.DotNetBar.ButtonX()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        'btnbrows
        Me.btnbrows.BackColor = System.Drawing.Color.Transparent
        Me.btnbrows.BackgroundImage = CType(resources.GetObject("btnbrows.BackgroundImage"), System.Drawing.Image)
        Me.btnbrows.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnbrows.Location = New System.Drawing.Point(494, 11)
        Me.btnbrows.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnbrows.Name = "btnbrows"
        Me.btnbrows.Size = New System.Drawing.Size(29, 22)
        Me.btnbrows.TabIndex = 2
        Me.btnbrows.Text = "..."
        Me.btnbrows.UseVisualStyleBackColor = False
        'txtdbpath
        Me.txtdbpath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtdbpath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtdbpath.Location = New System.Drawing.Point(139, 11)
        Me.txtdbpath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtdbpath.Name = "txtdbpath"
        Me.txtdbpath.Size = New System.Drawing.Size(352, 23)
        Me.txtdbpath.TabIndex = 0
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(15, 14)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 15)
        Me.Label9.TabIndex = 146
        Me.Label9.Text = "Source Db Path :"
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Location = New System.Drawing.Point(494, 36)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(29, 22)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = False
        'txtddbpath
        Me.txtddbpath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtddbpath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtddbpath.Location = New System.Drawing.Point(139, 35)
        Me.txtddbpath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtddbpath.Name = "txtddbpath"
        Me.txtddbpath.Size = New System.Drawing.Size(352, 23)
        Me.txtddbpath.TabIndex = 1
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(15, 38)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 15)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "Destination Db Path :"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(17, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 22)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "Source Details"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(433, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 22)
        Me.Label3.TabIndex = 155
        Me.Label3.Text = "Destination Details"
        'ButtonX1
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Location = New System.Drawing.Point(115, 41)
        Me.ButtonX1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(66, 19)
        Me.ButtonX1.TabIndex = 6
        Me.ButtonX1.Text = "Compare"
        'ButtonX2
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.ForeColor = System.Drawing.Color.Red
        Me.ButtonX2.Location = New System.Drawing.Point(692, 62)
        Me.ButtonX2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(129, 19)
        Me.ButtonX2.TabIndex = 158
        Me.ButtonX2.Text = "CreateDb Universal"
        Me.ButtonX2.Visible = False
        'ButtonX3
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX3.ForeColor = System.Drawing.Color.Red
        Me.ButtonX3.Location = New System.Drawing.Point(692, 85)
        Me.ButtonX3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(129, 19)
        Me.ButtonX3.TabIndex = 159
        Me.ButtonX3.Text = "CreateDb WeighScale"
        Me.ButtonX3.Visible = False
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.rbNull)
        Me.GroupBox1.Controls.Add(Me.rbDefault)
        Me.GroupBox1.Controls.Add(Me.rbDataType)
        Me.GroupBox1.Controls.Add(Me.rbColumn)
        Me.GroupBox1.Controls.Add(Me.rbTable)
        Me.GroupBox1.Controls.Add(Me.ButtonX4)
        Me.GroupBox1.Controls.Add(Me.ButtonX1)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 62)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(360, 69)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        'rbNull
        Me.rbNull.AutoSize = True
        Me.rbNull.Location = New System.Drawing.Point(257, 38)
        Me.rbNull.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbNull.Name = "rbNull"
        Me.rbNull.Size = New System.Drawing.Size(98, 19)
        Me.rbNull.TabIndex = 8
        Me.rbNull.TabStop = True
        Me.rbNull.Text = "Default Value"
        Me.rbNull.UseVisualStyleBackColor = True
        Me.rbNull.Visible = False
        'rbDefault
        Me.rbDefault.AutoSize = True
        Me.rbDefault.Location = New System.Drawing.Point(254, 15)
        Me.rbDefault.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbDefault.Name = "rbDefault"
        Me.rbDefault.Size = New System.Drawing.Size(98, 19)
        Me.rbDefault.TabIndex = 4
        Me.rbDefault.TabStop = True
        Me.rbDefault.Text = "Default Value"
        Me.rbDefault.UseVisualStyleBackColor = True
        'rbDataType
        Me.rbDataType.AutoSize = True
        Me.rbDataType.Location = New System.Drawing.Point(141, 15)
        Me.rbDataType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbDataType.Name = "rbDataType"
        Me.rbDataType.Size = New System.Drawing.Size(111, 19)
        Me.rbDataType.TabIndex = 2
        Me.rbDataType.TabStop = True
        Me.rbDataType.Text = "DataType && Size"
        Me.rbDataType.UseVisualStyleBackColor = True
        'rbColumn
        Me.rbColumn.AutoSize = True
        Me.rbColumn.Location = New System.Drawing.Point(68, 15)
        Me.rbColumn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbColumn.Name = "rbColumn"
        Me.rbColumn.Size = New System.Drawing.Size(73, 19)
        Me.rbColumn.TabIndex = 1
        Me.rbColumn.TabStop = True
        Me.rbColumn.Text = "Columns"
        Me.rbColumn.UseVisualStyleBackColor = True
        'rbTable
        Me.rbTable.AutoSize = True
        Me.rbTable.Location = New System.Drawing.Point(9, 15)
        Me.rbTable.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbTable.Name = "rbTable"
        Me.rbTable.Size = New System.Drawing.Size(60, 19)
        Me.rbTable.TabIndex = 0
        Me.rbTable.TabStop = True
        Me.rbTable.Text = "Tables"
        Me.rbTable.UseVisualStyleBackColor = True
        'ButtonX4
        Me.ButtonX4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX4.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX4.Location = New System.Drawing.Point(187, 41)
        Me.ButtonX4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonX4.Name = "ButtonX4"
        Me.ButtonX4.Size = New System.Drawing.Size(66, 19)
        Me.ButtonX4.TabIndex = 7
        Me.ButtonX4.Text = "Update"
        'ButtonX5
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX5.Location = New System.Drawing.Point(620, 62)
        Me.ButtonX5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Size = New System.Drawing.Size(66, 19)
        Me.ButtonX5.TabIndex = 8
        Me.ButtonX5.Text = "UpdateAll"
        Me.ButtonX5.Visible = False
        'lst1
        Me.lst1.FormattingEnabled = True
        Me.lst1.ItemHeight = 15
        Me.lst1.Location = New System.Drawing.Point(17, 171)
        Me.lst1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lst1.Name = "lst1"
        Me.lst1.Size = New System.Drawing.Size(413, 184)
        Me.lst1.TabIndex = 162
        'lst2
        Me.lst2.FormattingEnabled = True
        Me.lst2.ItemHeight = 15
        Me.lst2.Location = New System.Drawing.Point(434, 171)
        Me.lst2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lst2.Name = "lst2"
        Me.lst2.Size = New System.Drawing.Size(413, 184)
        Me.lst2.TabIndex = 163
        'lst3
        Me.lst3.FormattingEnabled = True
        Me.lst3.ItemHeight = 15
        Me.lst3.Location = New System.Drawing.Point(17, 376)
        Me.lst3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lst3.Name = "lst3"
        Me.lst3.Size = New System.Drawing.Size(413, 79)
        Me.lst3.TabIndex = 164
        'txtTbl
        Me.txtTbl.Location = New System.Drawing.Point(516, 118)
        Me.txtTbl.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTbl.Name = "txtTbl"
        Me.txtTbl.ReadOnly = True
        Me.txtTbl.Size = New System.Drawing.Size(331, 23)
        Me.txtTbl.TabIndex = 165
        'lblL1
        Me.lblL1.AutoSize = True
        Me.lblL1.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1.ForeColor = System.Drawing.Color.Red
        Me.lblL1.Location = New System.Drawing.Point(18, 356)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(56, 19)
        Me.lblL1.TabIndex = 166
        Me.lblL1.Text = "Label4"
        'lblL2
        Me.lblL2.AutoSize = True
        Me.lblL2.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL2.ForeColor = System.Drawing.Color.Red
        Me.lblL2.Location = New System.Drawing.Point(431, 356)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(56, 19)
        Me.lblL2.TabIndex = 167
        Me.lblL2.Text = "Label5"
        'lblL3
        Me.lblL3.AutoSize = True
        Me.lblL3.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL3.ForeColor = System.Drawing.Color.Red
        Me.lblL3.Location = New System.Drawing.Point(18, 457)
        Me.lblL3.Name = "lblL3"
        Me.lblL3.Size = New System.Drawing.Size(56, 19)
        Me.lblL3.TabIndex = 168
        Me.lblL3.Text = "Label6"
        'TextBox1
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(530, 14)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(131, 23)
        Me.TextBox1.TabIndex = 169
        Me.TextBox1.Text = "(Our DataBase)"
        'TextBox2
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(530, 38)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(131, 23)
        Me.TextBox2.TabIndex = 170
        Me.TextBox2.Text = "(Customer's DataBase)"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(431, 121)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 15)
        Me.Label4.TabIndex = 171
        Me.Label4.Text = "Current Table :"
        'ButtonX6
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX6.Location = New System.Drawing.Point(189, 72)
        Me.ButtonX6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Size = New System.Drawing.Size(155, 22)
        Me.ButtonX6.TabIndex = 172
        Me.ButtonX6.Text = "Set As Demo"
        'txtDays
        Me.txtDays.Location = New System.Drawing.Point(86, 45)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(106, 23)
        Me.txtDays.TabIndex = 173
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 48)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 15)
        Me.Label5.TabIndex = 174
        Me.Label5.Text = "No. Of Days :"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.rbU)
        Me.GroupBox2.Controls.Add(Me.rbw)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtUid)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtComp)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.ButtonX6)
        Me.GroupBox2.Controls.Add(Me.txtDays)
        Me.GroupBox2.Location = New System.Drawing.Point(502, 491)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(355, 99)
        Me.GroupBox2.TabIndex = 175
        Me.GroupBox2.TabStop = False
        'rbU
        Me.rbU.AutoSize = True
        Me.rbU.Location = New System.Drawing.Point(70, 74)
        Me.rbU.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbU.Name = "rbU"
        Me.rbU.Size = New System.Drawing.Size(78, 19)
        Me.rbU.TabIndex = 180
        Me.rbU.TabStop = True
        Me.rbU.Text = "Universal"
        Me.rbU.UseVisualStyleBackColor = True
        'rbw
        Me.rbw.AutoSize = True
        Me.rbw.Location = New System.Drawing.Point(6, 73)
        Me.rbw.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbw.Name = "rbw"
        Me.rbw.Size = New System.Drawing.Size(60, 19)
        Me.rbw.TabIndex = 179
        Me.rbw.TabStop = True
        Me.rbw.Text = "Weigh"
        Me.rbw.UseVisualStyleBackColor = True
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(206, 48)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 15)
        Me.Label7.TabIndex = 178
        Me.Label7.Text = "UID :"
        'txtUid
        Me.txtUid.Location = New System.Drawing.Point(244, 45)
        Me.txtUid.Name = "txtUid"
        Me.txtUid.Size = New System.Drawing.Size(100, 23)
        Me.txtUid.TabIndex = 177
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(18, 19)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 15)
        Me.Label6.TabIndex = 176
        Me.Label6.Text = "Company :"
        'txtComp
        Me.txtComp.Location = New System.Drawing.Point(86, 16)
        Me.txtComp.Name = "txtComp"
        Me.txtComp.Size = New System.Drawing.Size(259, 23)
        Me.txtComp.TabIndex = 175
        'OpenFileDialog1
        Me.OpenFileDialog1.DefaultExt = "mdf"
        Me.OpenFileDialog1.Filter = "(*.mdf)|*.mdf|All files (*.*)|*.*"
        Me.OpenFileDialog1.FilterIndex = 0
        'cmbTable
        Me.cmbTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTable.FormattingEnabled = True
        Me.cmbTable.Location = New System.Drawing.Point(97, 491)
        Me.cmbTable.Name = "cmbTable"
        Me.cmbTable.Size = New System.Drawing.Size(268, 23)
        Me.cmbTable.TabIndex = 178
        'cmbColomn
        Me.cmbColomn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColomn.FormattingEnabled = True
        Me.cmbColomn.Location = New System.Drawing.Point(97, 519)
        Me.cmbColomn.Name = "cmbColomn"
        Me.cmbColomn.Size = New System.Drawing.Size(268, 23)
        Me.cmbColomn.TabIndex = 179
        'ButtonX7
        Me.ButtonX7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX7.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX7.Location = New System.Drawing.Point(371, 492)
        Me.ButtonX7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonX7.Name = "ButtonX7"
        Me.ButtonX7.Size = New System.Drawing.Size(125, 22)
        Me.ButtonX7.TabIndex = 180
        Me.ButtonX7.Text = "Delete Table"
        'ButtonX8
        Me.ButtonX8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX8.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX8.Location = New System.Drawing.Point(371, 520)
        Me.ButtonX8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonX8.Name = "ButtonX8"
        Me.ButtonX8.Size = New System.Drawing.Size(125, 22)
        Me.ButtonX8.TabIndex = 181
        Me.ButtonX8.Text = "Delete Column"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(40, 493)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 19)
        Me.Label8.TabIndex = 182
        Me.Label8.Text = "Table :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(24, 519)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 19)
        Me.Label10.TabIndex = 183
        Me.Label10.Text = "Column :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'TextBox3
        Me.TextBox3.Location = New System.Drawing.Point(97, 548)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(399, 43)
        Me.TextBox3.TabIndex = 184
        Me.TextBox3.Text = """Tables and columns are deleted from the second text box's Database (Destination D" & _
            "b Path)"""
        'lst4
        Me.lst4.FormattingEnabled = True
        Me.lst4.ItemHeight = 15
        Me.lst4.Location = New System.Drawing.Point(435, 376)
        Me.lst4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lst4.Name = "lst4"
        Me.lst4.Size = New System.Drawing.Size(413, 79)
        Me.lst4.TabIndex = 185
        'lblL4
        Me.lblL4.AutoSize = True
        Me.lblL4.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL4.ForeColor = System.Drawing.Color.Red
        Me.lblL4.Location = New System.Drawing.Point(435, 457)
        Me.lblL4.Name = "lblL4"
        Me.lblL4.Size = New System.Drawing.Size(56, 19)
        Me.lblL4.TabIndex = 186
        Me.lblL4.Text = "Label6"
        'btnColDel
        Me.btnColDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnColDel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnColDel.Enabled = False
        Me.btnColDel.Location = New System.Drawing.Point(670, 461)
        Me.btnColDel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnColDel.Name = "btnColDel"
        Me.btnColDel.Size = New System.Drawing.Size(125, 22)
        Me.btnColDel.TabIndex = 188
        Me.btnColDel.Text = "Delete Column"
        'btnTblDel
        Me.btnTblDel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTblDel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTblDel.Enabled = False
        Me.btnTblDel.Location = New System.Drawing.Point(530, 461)
        Me.btnTblDel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnTblDel.Name = "btnTblDel"
        Me.btnTblDel.Size = New System.Drawing.Size(125, 22)
        Me.btnTblDel.TabIndex = 187
        Me.btnTblDel.Text = "Delete Table"
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(861, 603)
        Me.Controls.Add(Me.btnColDel)
        Me.Controls.Add(Me.btnTblDel)
        Me.Controls.Add(Me.lblL4)
        Me.Controls.Add(Me.lst4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ButtonX8)
        Me.Controls.Add(Me.ButtonX7)
        Me.Controls.Add(Me.cmbColomn)
        Me.Controls.Add(Me.cmbTable)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButtonX5)
        Me.Controls.Add(Me.lblL3)
        Me.Controls.Add(Me.lblL2)
        Me.Controls.Add(Me.lblL1)
        Me.Controls.Add(Me.txtTbl)
        Me.Controls.Add(Me.lst3)
        Me.Controls.Add(Me.lst2)
        Me.Controls.Add(Me.lst1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonX3)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtddbpath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnbrows)
        Me.Controls.Add(Me.txtdbpath)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
