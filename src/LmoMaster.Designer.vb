<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LmoMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LmoMaster))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtpanchayath = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtlmoaddress = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colbtnSelect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.lmocode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lmonme = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lmoreg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpanchayath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colphone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtItemGroup = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnEnter = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLmo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtLmoRegion = New System.Windows.Forms.TextBox()
        Me.cbolmocode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnstateadd = New System.Windows.Forms.Button()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(25, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(167, 25)
        Me.Label15.TabIndex = 86
        Me.Label15.Text = "Lmo Master Entry"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 116
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn4.HeaderText = "Lmo Address"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 116
        '
        'txtpanchayath
        '
        Me.txtpanchayath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtpanchayath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtpanchayath.Location = New System.Drawing.Point(126, 117)
        Me.txtpanchayath.Name = "txtpanchayath"
        Me.txtpanchayath.Size = New System.Drawing.Size(191, 27)
        Me.txtpanchayath.TabIndex = 85
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 200
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(-1, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 20)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "Stamping Office :"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Lmo Region"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 117
        '
        'txtlmoaddress
        '
        Me.txtlmoaddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtlmoaddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtlmoaddress.Location = New System.Drawing.Point(126, 145)
        Me.txtlmoaddress.Name = "txtlmoaddress"
        Me.txtlmoaddress.Size = New System.Drawing.Size(191, 27)
        Me.txtlmoaddress.TabIndex = 83
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "LmoCode"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 116
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Lmo"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 116
        '
        'dgv
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnSelect, Me.lmocode, Me.lmonme, Me.lmoreg, Me.colpanchayath, Me.address, Me.colphone})
        Me.dgv.Location = New System.Drawing.Point(4, 204)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(861, 349)
        Me.dgv.TabIndex = 81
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
        'lmocode
        '
        Me.lmocode.HeaderText = "LmoCode"
        Me.lmocode.Name = "lmocode"
        Me.lmocode.ReadOnly = True
        Me.lmocode.Visible = False
        Me.lmocode.Width = 70
        '
        'lmonme
        '
        Me.lmonme.HeaderText = "Lmo"
        Me.lmonme.Name = "lmonme"
        Me.lmonme.ReadOnly = True
        Me.lmonme.Width = 150
        '
        'lmoreg
        '
        Me.lmoreg.HeaderText = "Lmo Circle"
        Me.lmoreg.Name = "lmoreg"
        Me.lmoreg.ReadOnly = True
        Me.lmoreg.Width = 150
        '
        'colpanchayath
        '
        Me.colpanchayath.HeaderText = "Stamping Office"
        Me.colpanchayath.Name = "colpanchayath"
        Me.colpanchayath.ReadOnly = True
        Me.colpanchayath.Width = 150
        '
        'address
        '
        Me.address.HeaderText = "Lmo Address"
        Me.address.Name = "address"
        Me.address.ReadOnly = True
        Me.address.Width = 230
        '
        'colphone
        '
        Me.colphone.HeaderText = "Phone"
        Me.colphone.Name = "colphone"
        Me.colphone.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtItemGroup)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(534, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(326, 76)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Searching Index"
        '
        'txtItemGroup
        '
        Me.txtItemGroup.Location = New System.Drawing.Point(12, 44)
        Me.txtItemGroup.Name = "txtItemGroup"
        Me.txtItemGroup.Size = New System.Drawing.Size(309, 27)
        Me.txtItemGroup.TabIndex = 39
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(8, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(151, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Enter Lmo to Search"
        '
        'btnrefresh
        '
        Me.btnrefresh.BackColor = System.Drawing.Color.White
        Me.btnrefresh.BackgroundImage = CType(resources.GetObject("btnrefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnrefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrefresh.Location = New System.Drawing.Point(549, 176)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(75, 26)
        Me.btnrefresh.TabIndex = 79
        Me.btnrefresh.Text = "Refresh"
        Me.btnrefresh.UseVisualStyleBackColor = False
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.White
        Me.btnRemove.BackgroundImage = CType(resources.GetObject("btnRemove.BackgroundImage"), System.Drawing.Image)
        Me.btnRemove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRemove.Location = New System.Drawing.Point(475, 176)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 26)
        Me.btnRemove.TabIndex = 77
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = False
        '
        'btnModify
        '
        Me.btnModify.BackColor = System.Drawing.Color.White
        Me.btnModify.BackgroundImage = CType(resources.GetObject("btnModify.BackgroundImage"), System.Drawing.Image)
        Me.btnModify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModify.Location = New System.Drawing.Point(401, 176)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 26)
        Me.btnModify.TabIndex = 76
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = False
        '
        'btnEnter
        '
        Me.btnEnter.BackColor = System.Drawing.Color.White
        Me.btnEnter.BackgroundImage = CType(resources.GetObject("btnEnter.BackgroundImage"), System.Drawing.Image)
        Me.btnEnter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEnter.Location = New System.Drawing.Point(326, 176)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.Size = New System.Drawing.Size(75, 26)
        Me.btnEnter.TabIndex = 69
        Me.btnEnter.Text = "Enter"
        Me.btnEnter.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(31, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 20)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Lmo Circle :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(14, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 20)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "Lmo Address :"
        '
        'txtLmo
        '
        Me.txtLmo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtLmo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtLmo.Location = New System.Drawing.Point(126, 60)
        Me.txtLmo.Name = "txtLmo"
        Me.txtLmo.Size = New System.Drawing.Size(191, 27)
        Me.txtLmo.TabIndex = 66
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(74, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 20)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "Lmo :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(35, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 20)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Lmo Code :"
        '
        'txtPhone
        '
        Me.txtPhone.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPhone.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPhone.Location = New System.Drawing.Point(126, 174)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(191, 27)
        Me.txtPhone.TabIndex = 68
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(62, 177)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 20)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "Phone :"
        '
        'txtLmoRegion
        '
        Me.txtLmoRegion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtLmoRegion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtLmoRegion.Location = New System.Drawing.Point(126, 88)
        Me.txtLmoRegion.Name = "txtLmoRegion"
        Me.txtLmoRegion.Size = New System.Drawing.Size(191, 27)
        Me.txtLmoRegion.TabIndex = 67
        '
        'cbolmocode
        '
        Me.cbolmocode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbolmocode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbolmocode.Location = New System.Drawing.Point(125, 31)
        Me.cbolmocode.Name = "cbolmocode"
        Me.cbolmocode.ReadOnly = True
        Me.cbolmocode.Size = New System.Drawing.Size(72, 27)
        Me.cbolmocode.TabIndex = 87
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(500, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(363, 15)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "* Click Select Button corresponding to the record to Modify/Remove"
        '
        'btnstateadd
        '
        Me.btnstateadd.BackColor = System.Drawing.Color.Ivory
        Me.btnstateadd.BackgroundImage = CType(resources.GetObject("btnstateadd.BackgroundImage"), System.Drawing.Image)
        Me.btnstateadd.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnstateadd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnstateadd.Location = New System.Drawing.Point(657, 120)
        Me.btnstateadd.Name = "btnstateadd"
        Me.btnstateadd.Size = New System.Drawing.Size(198, 30)
        Me.btnstateadd.TabIndex = 150
        Me.btnstateadd.Text = "Add State"
        Me.btnstateadd.UseVisualStyleBackColor = False
        '
        'LmoMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(867, 579)
        Me.Controls.Add(Me.btnstateadd)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbolmocode)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtpanchayath)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtlmoaddress)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnrefresh)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnEnter)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtLmo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLmoRegion)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "LmoMaster"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtpanchayath As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtlmoaddress As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtItemGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnrefresh As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnEnter As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLmo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLmoRegion As System.Windows.Forms.TextBox
    Friend WithEvents cbolmocode As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents colbtnSelect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents lmocode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lmonme As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lmoreg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpanchayath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnstateadd As System.Windows.Forms.Button
End Class
