<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class balancesearch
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cbomode = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colselect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colexecutive = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltotalamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colinstallamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpayday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboexecutive = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboweek = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp = New System.Windows.Forms.DateTimePicker()
        Me.btnpay = New System.Windows.Forms.Button()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.btn = New System.Windows.Forms.Button()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.lblid = New System.Windows.Forms.Label()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbomode
        '
        Me.cbomode.FormattingEnabled = True
        Me.cbomode.Items.AddRange(New Object() {"Weekly", "Monthly"})
        Me.cbomode.Location = New System.Drawing.Point(127, 26)
        Me.cbomode.Name = "cbomode"
        Me.cbomode.Size = New System.Drawing.Size(239, 27)
        Me.cbomode.TabIndex = 61
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(6, 29)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 19)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Payment Mode :"
        '
        'dgv
        '
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colselect, Me.colexecutive, Me.colname, Me.coltotalamt, Me.colinstallamt, Me.colamount, Me.colpayday})
        Me.dgv.Location = New System.Drawing.Point(3, 59)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.Size = New System.Drawing.Size(988, 488)
        Me.dgv.TabIndex = 62
        '
        'colselect
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.NullValue = False
        Me.colselect.DefaultCellStyle = DataGridViewCellStyle2
        Me.colselect.HeaderText = ""
        Me.colselect.Name = "colselect"
        Me.colselect.Visible = False
        Me.colselect.Width = 30
        '
        'colexecutive
        '
        Me.colexecutive.HeaderText = "Executive"
        Me.colexecutive.Name = "colexecutive"
        Me.colexecutive.Width = 250
        '
        'colname
        '
        Me.colname.HeaderText = "Name"
        Me.colname.Name = "colname"
        Me.colname.Width = 350
        '
        'coltotalamt
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.coltotalamt.DefaultCellStyle = DataGridViewCellStyle3
        Me.coltotalamt.HeaderText = "Balance"
        Me.coltotalamt.Name = "coltotalamt"
        Me.coltotalamt.Width = 130
        '
        'colinstallamt
        '
        Me.colinstallamt.HeaderText = "Proposed Amt"
        Me.colinstallamt.Name = "colinstallamt"
        '
        'colamount
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.colamount.DefaultCellStyle = DataGridViewCellStyle4
        Me.colamount.HeaderText = "Amount"
        Me.colamount.Name = "colamount"
        Me.colamount.Visible = False
        Me.colamount.Width = 130
        '
        'colpayday
        '
        Me.colpayday.HeaderText = "PayDay"
        Me.colpayday.Name = "colpayday"
        Me.colpayday.Width = 150
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(-1, -1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(223, 24)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Balance Payment Search"
        '
        'cboexecutive
        '
        Me.cboexecutive.FormattingEnabled = True
        Me.cboexecutive.Location = New System.Drawing.Point(795, 26)
        Me.cboexecutive.Name = "cboexecutive"
        Me.cboexecutive.Size = New System.Drawing.Size(196, 27)
        Me.cboexecutive.TabIndex = 145
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(685, 29)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 19)
        Me.Label3.TabIndex = 144
        Me.Label3.Text = "By Executive :"
        '
        'cboweek
        '
        Me.cboweek.FormattingEnabled = True
        Me.cboweek.Items.AddRange(New Object() {"Select a day", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.cboweek.Location = New System.Drawing.Point(471, 25)
        Me.cboweek.Name = "cboweek"
        Me.cboweek.Size = New System.Drawing.Size(203, 27)
        Me.cboweek.TabIndex = 147
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(390, 29)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 19)
        Me.Label4.TabIndex = 146
        Me.Label4.Text = "By Week :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(524, 556)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 19)
        Me.Label1.TabIndex = 150
        Me.Label1.Text = "Pay Date :"
        Me.Label1.Visible = False
        '
        'dtp
        '
        Me.dtp.Location = New System.Drawing.Point(608, 552)
        Me.dtp.Name = "dtp"
        Me.dtp.Size = New System.Drawing.Size(146, 26)
        Me.dtp.TabIndex = 151
        Me.dtp.Visible = False
        '
        'btnpay
        '
        Me.btnpay.Location = New System.Drawing.Point(760, 553)
        Me.btnpay.Name = "btnpay"
        Me.btnpay.Size = New System.Drawing.Size(56, 26)
        Me.btnpay.TabIndex = 149
        Me.btnpay.Text = "Pay"
        Me.btnpay.UseVisualStyleBackColor = True
        Me.btnpay.Visible = False
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(821, 553)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(78, 25)
        Me.btnprint.TabIndex = 148
        Me.btnprint.Text = "Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Invoiceno"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 225
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn3.HeaderText = "TotalAmount"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 225
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn4.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 200
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn5.HeaderText = "PayDay"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "PayDay"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'btnrefresh
        '
        Me.btnrefresh.Location = New System.Drawing.Point(903, 553)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(78, 25)
        Me.btnrefresh.TabIndex = 152
        Me.btnrefresh.Text = "Refresh"
        Me.btnrefresh.UseVisualStyleBackColor = True
        '
        'btn
        '
        Me.btn.Location = New System.Drawing.Point(707, 5)
        Me.btn.Name = "btn"
        Me.btn.Size = New System.Drawing.Size(75, 27)
        Me.btn.TabIndex = 153
        Me.btn.Text = "Button1"
        Me.btn.UseVisualStyleBackColor = True
        '
        'txtfyear
        '
        Me.txtfyear.Location = New System.Drawing.Point(325, -1)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(161, 26)
        Me.txtfyear.TabIndex = 206
        '
        'lblid
        '
        Me.lblid.AutoSize = True
        Me.lblid.Location = New System.Drawing.Point(183, 556)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(18, 19)
        Me.lblid.TabIndex = 207
        Me.lblid.Text = "0"
        '
        'balancesearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(993, 591)
        Me.Controls.Add(Me.lblid)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.btn)
        Me.Controls.Add(Me.btnrefresh)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtp)
        Me.Controls.Add(Me.btnpay)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.cboweek)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboexecutive)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.cbomode)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "balancesearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbomode As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboexecutive As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboweek As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnpay As System.Windows.Forms.Button
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents btnrefresh As System.Windows.Forms.Button
    Friend WithEvents btn As System.Windows.Forms.Button
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents lblid As System.Windows.Forms.Label
    Friend WithEvents colselect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colexecutive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltotalamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colinstallamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpayday As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
