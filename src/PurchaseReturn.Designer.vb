<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PurchaseReturn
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.colSelect = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colUpdate = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colPurchaseNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colbillno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colpdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDistributer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colplace = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coldiscount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.commode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colchdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcamt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coltaxamt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPaidAmt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBalAmt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRemarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSalesman = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFright = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGrantTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.colItemSlno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colManufacturar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSlno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnReturn = New System.Windows.Forms.Button
        Me.txtno = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtReturnDate = New System.Windows.Forms.TextBox
        Me.txtbal = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtretamt = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblretamt = New System.Windows.Forms.Label
        Me.txtfyear = New System.Windows.Forms.TextBox
        Me.txtBranch = New System.Windows.Forms.TextBox
        Me.txtBank = New System.Windows.Forms.TextBox
        Me.txtaccno = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv
        '
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelect, Me.colUpdate, Me.colPurchaseNo, Me.colbillno, Me.colpdate, Me.colDistributer, Me.colplace, Me.colPrice, Me.coldiscount, Me.commode, Me.cno, Me.colchdate, Me.colcamt, Me.coltaxamt, Me.colPaidAmt, Me.colBalAmt, Me.colRemarks, Me.colSalesman, Me.colFright, Me.colGrantTotal})
        Me.dgv.Location = New System.Drawing.Point(4, 60)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(969, 223)
        Me.dgv.TabIndex = 70
        '
        'colSelect
        '
        Me.colSelect.HeaderText = ""
        Me.colSelect.Name = "colSelect"
        Me.colSelect.ReadOnly = True
        Me.colSelect.Text = "Select"
        Me.colSelect.UseColumnTextForButtonValue = True
        Me.colSelect.Visible = False
        Me.colSelect.Width = 60
        '
        'colUpdate
        '
        Me.colUpdate.DataPropertyName = "colUpdate"
        Me.colUpdate.HeaderText = ""
        Me.colUpdate.Name = "colUpdate"
        Me.colUpdate.ReadOnly = True
        Me.colUpdate.Text = "Modify"
        Me.colUpdate.UseColumnTextForButtonValue = True
        Me.colUpdate.Visible = False
        Me.colUpdate.Width = 5
        '
        'colPurchaseNo
        '
        Me.colPurchaseNo.DataPropertyName = "colPurchaseNo"
        Me.colPurchaseNo.HeaderText = "PNo"
        Me.colPurchaseNo.Name = "colPurchaseNo"
        Me.colPurchaseNo.ReadOnly = True
        Me.colPurchaseNo.Width = 30
        '
        'colbillno
        '
        Me.colbillno.HeaderText = "Bill No"
        Me.colbillno.Name = "colbillno"
        Me.colbillno.ReadOnly = True
        Me.colbillno.Width = 80
        '
        'colpdate
        '
        DataGridViewCellStyle29.Format = "d"
        DataGridViewCellStyle29.NullValue = Nothing
        Me.colpdate.DefaultCellStyle = DataGridViewCellStyle29
        Me.colpdate.HeaderText = "Pdate"
        Me.colpdate.Name = "colpdate"
        Me.colpdate.ReadOnly = True
        '
        'colDistributer
        '
        Me.colDistributer.HeaderText = "Distributer"
        Me.colDistributer.Name = "colDistributer"
        Me.colDistributer.ReadOnly = True
        '
        'colplace
        '
        Me.colplace.HeaderText = "Place"
        Me.colplace.Name = "colplace"
        Me.colplace.ReadOnly = True
        '
        'colPrice
        '
        Me.colPrice.HeaderText = "TotalAmt"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.ReadOnly = True
        Me.colPrice.Width = 80
        '
        'coldiscount
        '
        Me.coldiscount.HeaderText = "Discount"
        Me.coldiscount.Name = "coldiscount"
        Me.coldiscount.ReadOnly = True
        Me.coldiscount.Width = 60
        '
        'commode
        '
        Me.commode.HeaderText = "PayMode"
        Me.commode.Name = "commode"
        Me.commode.ReadOnly = True
        Me.commode.Width = 80
        '
        'cno
        '
        Me.cno.HeaderText = "ChequeNo"
        Me.cno.Name = "cno"
        Me.cno.ReadOnly = True
        Me.cno.Width = 80
        '
        'colchdate
        '
        DataGridViewCellStyle25.Format = "d"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.colchdate.DefaultCellStyle = DataGridViewCellStyle25
        Me.colchdate.HeaderText = "ChDate"
        Me.colchdate.Name = "colchdate"
        Me.colchdate.ReadOnly = True
        '
        'colcamt
        '
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.colcamt.DefaultCellStyle = DataGridViewCellStyle26
        Me.colcamt.HeaderText = "Bank Cash"
        Me.colcamt.Name = "colcamt"
        Me.colcamt.ReadOnly = True
        Me.colcamt.Width = 80
        '
        'coltaxamt
        '
        Me.coltaxamt.HeaderText = "TaxAmt"
        Me.coltaxamt.Name = "coltaxamt"
        Me.coltaxamt.ReadOnly = True
        '
        'colPaidAmt
        '
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.colPaidAmt.DefaultCellStyle = DataGridViewCellStyle22
        Me.colPaidAmt.HeaderText = "Paid Amt"
        Me.colPaidAmt.Name = "colPaidAmt"
        Me.colPaidAmt.ReadOnly = True
        Me.colPaidAmt.Width = 80
        '
        'colBalAmt
        '
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.colBalAmt.DefaultCellStyle = DataGridViewCellStyle23
        Me.colBalAmt.HeaderText = "Bal Amt"
        Me.colBalAmt.Name = "colBalAmt"
        Me.colBalAmt.ReadOnly = True
        Me.colBalAmt.Width = 80
        '
        'colRemarks
        '
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.colRemarks.DefaultCellStyle = DataGridViewCellStyle24
        Me.colRemarks.HeaderText = "Remarks"
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.ReadOnly = True
        Me.colRemarks.Width = 80
        '
        'colSalesman
        '
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.colSalesman.DefaultCellStyle = DataGridViewCellStyle27
        Me.colSalesman.HeaderText = "DeliverMode"
        Me.colSalesman.Name = "colSalesman"
        Me.colSalesman.ReadOnly = True
        Me.colSalesman.Width = 90
        '
        'colFright
        '
        Me.colFright.HeaderText = "Fright"
        Me.colFright.Name = "colFright"
        Me.colFright.ReadOnly = True
        '
        'colGrantTotal
        '
        Me.colGrantTotal.HeaderText = "GrantTotal"
        Me.colGrantTotal.Name = "colGrantTotal"
        Me.colGrantTotal.ReadOnly = True
        '
        'dgv1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv1.BackgroundColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colItemSlno, Me.colManufacturar, Me.colmodel, Me.colSlno, Me.DataGridViewTextBoxColumn1})
        Me.dgv1.Location = New System.Drawing.Point(3, 288)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.ReadOnly = True
        Me.dgv1.RowHeadersVisible = False
        Me.dgv1.Size = New System.Drawing.Size(969, 214)
        Me.dgv1.TabIndex = 72
        '
        'colItemSlno
        '
        Me.colItemSlno.DataPropertyName = "colItemSlno"
        Me.colItemSlno.HeaderText = "Slno"
        Me.colItemSlno.Name = "colItemSlno"
        Me.colItemSlno.ReadOnly = True
        Me.colItemSlno.Width = 200
        '
        'colManufacturar
        '
        Me.colManufacturar.HeaderText = "Make"
        Me.colManufacturar.Name = "colManufacturar"
        Me.colManufacturar.ReadOnly = True
        Me.colManufacturar.Width = 250
        '
        'colmodel
        '
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        Me.colmodel.Width = 200
        '
        'colSlno
        '
        Me.colSlno.HeaderText = "MeSlNo"
        Me.colSlno.Name = "colSlno"
        Me.colSlno.ReadOnly = True
        Me.colSlno.Width = 200
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn1.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 120
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(757, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 18)
        Me.Label4.TabIndex = 206
        Me.Label4.Text = "actualamt"
        Me.Label4.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefresh.Location = New System.Drawing.Point(530, 32)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(79, 27)
        Me.btnRefresh.TabIndex = 205
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(151, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 18)
        Me.Label6.TabIndex = 204
        Me.Label6.Text = "Return Date :"
        '
        'btnReturn
        '
        Me.btnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReturn.Enabled = False
        Me.btnReturn.Location = New System.Drawing.Point(453, 32)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(79, 27)
        Me.btnReturn.TabIndex = 202
        Me.btnReturn.Text = "Return"
        Me.btnReturn.UseVisualStyleBackColor = True
        '
        'txtno
        '
        Me.txtno.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtno.Location = New System.Drawing.Point(52, 32)
        Me.txtno.Name = "txtno"
        Me.txtno.Size = New System.Drawing.Size(98, 26)
        Me.txtno.TabIndex = 200
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 18)
        Me.Label2.TabIndex = 203
        Me.Label2.Text = "PNo :"
        '
        'txtReturnDate
        '
        Me.txtReturnDate.BackColor = System.Drawing.Color.White
        Me.txtReturnDate.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReturnDate.ForeColor = System.Drawing.Color.Black
        Me.txtReturnDate.Location = New System.Drawing.Point(243, 32)
        Me.txtReturnDate.Multiline = True
        Me.txtReturnDate.Name = "txtReturnDate"
        Me.txtReturnDate.ReadOnly = True
        Me.txtReturnDate.Size = New System.Drawing.Size(205, 26)
        Me.txtReturnDate.TabIndex = 201
        '
        'txtbal
        '
        Me.txtbal.BackColor = System.Drawing.Color.White
        Me.txtbal.Enabled = False
        Me.txtbal.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbal.ForeColor = System.Drawing.Color.Black
        Me.txtbal.Location = New System.Drawing.Point(550, 508)
        Me.txtbal.Multiline = True
        Me.txtbal.Name = "txtbal"
        Me.txtbal.ReadOnly = True
        Me.txtbal.Size = New System.Drawing.Size(203, 25)
        Me.txtbal.TabIndex = 210
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(437, 511)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 18)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "Balance to Pay :"
        '
        'txtretamt
        '
        Me.txtretamt.BackColor = System.Drawing.Color.White
        Me.txtretamt.Enabled = False
        Me.txtretamt.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtretamt.ForeColor = System.Drawing.Color.Black
        Me.txtretamt.Location = New System.Drawing.Point(152, 508)
        Me.txtretamt.Multiline = True
        Me.txtretamt.Name = "txtretamt"
        Me.txtretamt.ReadOnly = True
        Me.txtretamt.Size = New System.Drawing.Size(203, 25)
        Me.txtretamt.TabIndex = 208
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 511)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 18)
        Me.Label3.TabIndex = 207
        Me.Label3.Text = "Amount to Return :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(683, -3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 18)
        Me.Label5.TabIndex = 212
        Me.Label5.Text = "actualamt"
        Me.Label5.Visible = False
        '
        'lblretamt
        '
        Me.lblretamt.AutoSize = True
        Me.lblretamt.Location = New System.Drawing.Point(759, -1)
        Me.lblretamt.Name = "lblretamt"
        Me.lblretamt.Size = New System.Drawing.Size(16, 18)
        Me.lblretamt.TabIndex = 211
        Me.lblretamt.Text = "0"
        Me.lblretamt.Visible = False
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(742, 11)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(217, 26)
        Me.txtfyear.TabIndex = 217
        Me.txtfyear.Visible = False
        '
        'txtBranch
        '
        Me.txtBranch.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.Location = New System.Drawing.Point(361, 132)
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(74, 26)
        Me.txtBranch.TabIndex = 218
        Me.txtBranch.Visible = False
        '
        'txtBank
        '
        Me.txtBank.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBank.Location = New System.Drawing.Point(281, 132)
        Me.txtBank.Name = "txtBank"
        Me.txtBank.Size = New System.Drawing.Size(74, 26)
        Me.txtBank.TabIndex = 219
        Me.txtBank.Visible = False
        '
        'txtaccno
        '
        Me.txtaccno.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaccno.Location = New System.Drawing.Point(443, 132)
        Me.txtaccno.Name = "txtaccno"
        Me.txtaccno.Size = New System.Drawing.Size(74, 26)
        Me.txtaccno.TabIndex = 220
        Me.txtaccno.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtaccno)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtBank)
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.Controls.Add(Me.txtBranch)
        Me.Panel1.Controls.Add(Me.dgv1)
        Me.Panel1.Controls.Add(Me.txtfyear)
        Me.Panel1.Controls.Add(Me.txtReturnDate)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtno)
        Me.Panel1.Controls.Add(Me.lblretamt)
        Me.Panel1.Controls.Add(Me.btnReturn)
        Me.Panel1.Controls.Add(Me.txtbal)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        Me.Panel1.Controls.Add(Me.txtretamt)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(967, 543)
        Me.Panel1.TabIndex = 221
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Cambria", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(8, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(232, 20)
        Me.Label7.TabIndex = 221
        Me.Label7.Text = "Type PNo and Press Enter key "
        '
        'PurchaseReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(967, 543)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "PurchaseReturn"
        Me.Text = "PurchaseReturn"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents txtno As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtReturnDate As System.Windows.Forms.TextBox
    Friend WithEvents txtbal As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtretamt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblretamt As System.Windows.Forms.Label
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents colItemSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colManufacturar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents txtBank As System.Windows.Forms.TextBox
    Friend WithEvents txtaccno As System.Windows.Forms.TextBox
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colUpdate As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colPurchaseNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbillno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDistributer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldiscount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents commode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colchdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltaxamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPaidAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBalAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSalesman As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFright As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGrantTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
