<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReceiptEntryReport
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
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
        Me.cboPurpose = New System.Windows.Forms.ComboBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.cboName = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Purpsse = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LBLAMT = New DevComponents.DotNetBar.LabelX()
        Me.LBLCHAMT = New DevComponents.DotNetBar.LabelX()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(10, 34)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(8, 11, 8, 11)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(108, 26)
        Me.dtpFrom.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Cambria", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(705, 579)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(42, 18)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Total"
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(130, 34)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(8, 11, 8, 11)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(109, 26)
        Me.dtpTo.TabIndex = 31
        '
        'dgv1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv1.BackgroundColor = System.Drawing.Color.White
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.colid, Me.colstation, Me.colincharge, Me.colPaydate1, Me.colPayment1, Me.colcamt, Me.colBalAmt1, Me.colsid, Me.colsstate, Me.colbank, Me.colchno, Me.colchdate, Me.colmode, Me.coltobank, Me.colbranch, Me.colaccno})
        Me.dgv1.GridColor = System.Drawing.SystemColors.ButtonShadow
        Me.dgv1.Location = New System.Drawing.Point(0, 63)
        Me.dgv1.Margin = New System.Windows.Forms.Padding(8)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.ReadOnly = True
        Me.dgv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgv1.RowHeadersVisible = False
        Me.dgv1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.dgv1.Size = New System.Drawing.Size(937, 466)
        Me.dgv1.TabIndex = 32
        '
        'btnselect
        '
        Me.btnselect.HeaderText = ""
        Me.btnselect.Name = "btnselect"
        Me.btnselect.ReadOnly = True
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        Me.btnselect.Width = 80
        '
        'colid
        '
        Me.colid.HeaderText = "Id"
        Me.colid.Name = "colid"
        Me.colid.ReadOnly = True
        Me.colid.Visible = False
        '
        'colstation
        '
        Me.colstation.HeaderText = "Purpose"
        Me.colstation.Name = "colstation"
        Me.colstation.ReadOnly = True
        Me.colstation.Width = 180
        '
        'colincharge
        '
        Me.colincharge.HeaderText = "Name"
        Me.colincharge.Name = "colincharge"
        Me.colincharge.ReadOnly = True
        '
        'colPaydate1
        '
        DataGridViewCellStyle2.Format = "D"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colPaydate1.DefaultCellStyle = DataGridViewCellStyle2
        Me.colPaydate1.HeaderText = "Pay Date"
        Me.colPaydate1.Name = "colPaydate1"
        Me.colPaydate1.ReadOnly = True
        Me.colPaydate1.Width = 130
        '
        'colPayment1
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colPayment1.DefaultCellStyle = DataGridViewCellStyle3
        Me.colPayment1.HeaderText = "Payment"
        Me.colPayment1.Name = "colPayment1"
        Me.colPayment1.ReadOnly = True
        Me.colPayment1.Width = 180
        '
        'colcamt
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colcamt.DefaultCellStyle = DataGridViewCellStyle4
        Me.colcamt.HeaderText = "Though Bank"
        Me.colcamt.Name = "colcamt"
        Me.colcamt.ReadOnly = True
        Me.colcamt.Width = 180
        '
        'colBalAmt1
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colBalAmt1.DefaultCellStyle = DataGridViewCellStyle5
        Me.colBalAmt1.HeaderText = "Balance"
        Me.colBalAmt1.Name = "colBalAmt1"
        Me.colBalAmt1.ReadOnly = True
        Me.colBalAmt1.Visible = False
        Me.colBalAmt1.Width = 200
        '
        'colsid
        '
        Me.colsid.HeaderText = "sid"
        Me.colsid.Name = "colsid"
        Me.colsid.ReadOnly = True
        Me.colsid.Visible = False
        '
        'colsstate
        '
        Me.colsstate.HeaderText = "state"
        Me.colsstate.Name = "colsstate"
        Me.colsstate.ReadOnly = True
        Me.colsstate.Visible = False
        '
        'colbank
        '
        Me.colbank.HeaderText = "Bank Name"
        Me.colbank.Name = "colbank"
        Me.colbank.ReadOnly = True
        Me.colbank.Width = 140
        '
        'colchno
        '
        Me.colchno.HeaderText = "Cheque no."
        Me.colchno.Name = "colchno"
        Me.colchno.ReadOnly = True
        '
        'colchdate
        '
        Me.colchdate.HeaderText = "Cheque Date"
        Me.colchdate.Name = "colchdate"
        Me.colchdate.ReadOnly = True
        '
        'colmode
        '
        Me.colmode.HeaderText = "Mode"
        Me.colmode.Name = "colmode"
        Me.colmode.ReadOnly = True
        Me.colmode.Width = 120
        '
        'coltobank
        '
        Me.coltobank.HeaderText = "To Bank"
        Me.coltobank.Name = "coltobank"
        Me.coltobank.ReadOnly = True
        '
        'colbranch
        '
        Me.colbranch.HeaderText = "Branch"
        Me.colbranch.Name = "colbranch"
        Me.colbranch.ReadOnly = True
        Me.colbranch.Width = 120
        '
        'colaccno
        '
        Me.colaccno.HeaderText = "Account No"
        Me.colaccno.Name = "colaccno"
        Me.colaccno.ReadOnly = True
        '
        'cboPurpose
        '
        Me.cboPurpose.FormattingEnabled = True
        Me.cboPurpose.Items.AddRange(New Object() {"All"})
        Me.cboPurpose.Location = New System.Drawing.Point(426, 34)
        Me.cboPurpose.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.cboPurpose.Name = "cboPurpose"
        Me.cboPurpose.Size = New System.Drawing.Size(182, 26)
        Me.cboPurpose.TabIndex = 33
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Cambria", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(755, 576)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotal.Size = New System.Drawing.Size(177, 26)
        Me.txtTotal.TabIndex = 37
        '
        'txtfyear
        '
        Me.txtfyear.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtfyear.Location = New System.Drawing.Point(764, 9)
        Me.txtfyear.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.ReadOnly = True
        Me.txtfyear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfyear.Size = New System.Drawing.Size(173, 26)
        Me.txtfyear.TabIndex = 35
        '
        'cboName
        '
        Me.cboName.FormattingEnabled = True
        Me.cboName.Items.AddRange(New Object() {"All"})
        Me.cboName.Location = New System.Drawing.Point(251, 34)
        Me.cboName.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.cboName.Name = "cboName"
        Me.cboName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboName.Size = New System.Drawing.Size(163, 26)
        Me.cboName.TabIndex = 34
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(254, 13)
        Me.Label4.Margin = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(44, 18)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Name"
        '
        'Purpsse
        '
        Me.Purpsse.AutoSize = True
        Me.Purpsse.Location = New System.Drawing.Point(428, 13)
        Me.Purpsse.Margin = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Purpsse.Name = "Purpsse"
        Me.Purpsse.Size = New System.Drawing.Size(59, 18)
        Me.Purpsse.TabIndex = 28
        Me.Purpsse.Text = "purpose"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Margin = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(42, 18)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "From"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(135, 13)
        Me.Label2.Margin = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(24, 18)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "To"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Purpose"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 180
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle6.Format = "D"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn4.HeaderText = "Pay Date"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 130
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn5.HeaderText = "Payment"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 180
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn6.HeaderText = "Though Bank"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 180
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn7.HeaderText = "Balance"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 200
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "sid"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "state"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Bank Name"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 140
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Cheque no."
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Cheque Date"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Mode"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 120
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "To Bank"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Branch"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Width = 120
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Account No"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Cambria", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(627, 35)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "Print"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LBLAMT
        '
        Me.LBLAMT.Font = New System.Drawing.Font("Cambria", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLAMT.Location = New System.Drawing.Point(835, 540)
        Me.LBLAMT.Name = "LBLAMT"
        Me.LBLAMT.Size = New System.Drawing.Size(90, 23)
        Me.LBLAMT.TabIndex = 39
        Me.LBLAMT.Text = "LabelX1"
        '
        'LBLCHAMT
        '
        Me.LBLCHAMT.Font = New System.Drawing.Font("Cambria", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLCHAMT.Location = New System.Drawing.Point(697, 540)
        Me.LBLCHAMT.Name = "LBLCHAMT"
        Me.LBLCHAMT.Size = New System.Drawing.Size(75, 23)
        Me.LBLCHAMT.TabIndex = 40
        Me.LBLCHAMT.Text = "LabelX1"
        '
        'ReceiptEntryReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(937, 610)
        Me.Controls.Add(Me.LBLCHAMT)
        Me.Controls.Add(Me.LBLAMT)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.cboPurpose)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.cboName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Purpsse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ReceiptEntryReport"
        Me.Text = "ReceiptEntry"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colstation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colincharge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPaydate1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPayment1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBalAmt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsstate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colchno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colchdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltobank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colaccno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboPurpose As System.Windows.Forms.ComboBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Purpsse As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LBLAMT As DevComponents.DotNetBar.LabelX
    Friend WithEvents LBLCHAMT As DevComponents.DotNetBar.LabelX
End Class
