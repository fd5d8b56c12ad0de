<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TradingAcc
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colSlNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDrGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDrPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCrGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCrPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNetLoss = New System.Windows.Forms.TextBox()
        Me.txtNetProfit = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLoss = New System.Windows.Forms.TextBox()
        Me.txtProfit = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtIncome = New System.Windows.Forms.TextBox()
        Me.txtExp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.colDPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From : "
        '
        'dtFrom
        '
        Me.dtFrom.Location = New System.Drawing.Point(74, 3)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(131, 26)
        Me.dtFrom.TabIndex = 1
        '
        'dtTo
        '
        Me.dtTo.Location = New System.Drawing.Point(262, 3)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(114, 26)
        Me.dtTo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(223, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To :"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Cambria", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.BackgroundColor = System.Drawing.Color.DarkGray
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSlNo, Me.colDrGroup, Me.colDrPart, Me.colDr, Me.colCrGroup, Me.colCrPart, Me.colCr})
        Me.dgv.Location = New System.Drawing.Point(12, 39)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(819, 372)
        Me.dgv.TabIndex = 4
        '
        'colSlNo
        '
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.colSlNo.DefaultCellStyle = DataGridViewCellStyle3
        Me.colSlNo.HeaderText = "SlNo"
        Me.colSlNo.Name = "colSlNo"
        Me.colSlNo.ReadOnly = True
        Me.colSlNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSlNo.Visible = False
        Me.colSlNo.Width = 80
        '
        'colDrGroup
        '
        Me.colDrGroup.HeaderText = ""
        Me.colDrGroup.Name = "colDrGroup"
        Me.colDrGroup.ReadOnly = True
        Me.colDrGroup.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDrPart
        '
        Me.colDrPart.HeaderText = "Expense"
        Me.colDrPart.Name = "colDrPart"
        Me.colDrPart.ReadOnly = True
        Me.colDrPart.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDrPart.Width = 200
        '
        'colDr
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colDr.DefaultCellStyle = DataGridViewCellStyle4
        Me.colDr.HeaderText = "Debit"
        Me.colDr.Name = "colDr"
        Me.colDr.ReadOnly = True
        Me.colDr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colCrGroup
        '
        Me.colCrGroup.HeaderText = ""
        Me.colCrGroup.Name = "colCrGroup"
        Me.colCrGroup.ReadOnly = True
        Me.colCrGroup.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colCrPart
        '
        Me.colCrPart.HeaderText = "Income"
        Me.colCrPart.Name = "colCrPart"
        Me.colCrPart.ReadOnly = True
        Me.colCrPart.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCrPart.Width = 200
        '
        'colCr
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colCr.DefaultCellStyle = DataGridViewCellStyle5
        Me.colCr.HeaderText = "Credit"
        Me.colCr.Name = "colCr"
        Me.colCr.ReadOnly = True
        Me.colCr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(473, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 29)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "&Print"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(395, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 29)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNetLoss)
        Me.GroupBox1.Controls.Add(Me.txtNetProfit)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtLoss)
        Me.GroupBox1.Controls.Add(Me.txtProfit)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 292)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(789, 76)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'txtNetLoss
        '
        Me.txtNetLoss.ForeColor = System.Drawing.Color.Red
        Me.txtNetLoss.Location = New System.Drawing.Point(458, 44)
        Me.txtNetLoss.Name = "txtNetLoss"
        Me.txtNetLoss.Size = New System.Drawing.Size(100, 26)
        Me.txtNetLoss.TabIndex = 12
        '
        'txtNetProfit
        '
        Me.txtNetProfit.ForeColor = System.Drawing.Color.LimeGreen
        Me.txtNetProfit.Location = New System.Drawing.Point(458, 15)
        Me.txtNetProfit.Name = "txtNetProfit"
        Me.txtNetProfit.Size = New System.Drawing.Size(100, 26)
        Me.txtNetProfit.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(385, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 18)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Net Loss   :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(382, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 18)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Net Profit :"
        '
        'txtLoss
        '
        Me.txtLoss.ForeColor = System.Drawing.Color.Red
        Me.txtLoss.Location = New System.Drawing.Point(276, 44)
        Me.txtLoss.Name = "txtLoss"
        Me.txtLoss.Size = New System.Drawing.Size(100, 26)
        Me.txtLoss.TabIndex = 8
        '
        'txtProfit
        '
        Me.txtProfit.ForeColor = System.Drawing.Color.LimeGreen
        Me.txtProfit.Location = New System.Drawing.Point(276, 15)
        Me.txtProfit.Name = "txtProfit"
        Me.txtProfit.Size = New System.Drawing.Size(100, 26)
        Me.txtProfit.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(220, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 18)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Loss     :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(217, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 18)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Profit   :"
        '
        'txtIncome
        '
        Me.txtIncome.ForeColor = System.Drawing.Color.DarkGreen
        Me.txtIncome.Location = New System.Drawing.Point(731, 418)
        Me.txtIncome.Name = "txtIncome"
        Me.txtIncome.Size = New System.Drawing.Size(100, 26)
        Me.txtIncome.TabIndex = 4
        '
        'txtExp
        '
        Me.txtExp.ForeColor = System.Drawing.Color.Red
        Me.txtExp.Location = New System.Drawing.Point(113, 418)
        Me.txtExp.Name = "txtExp"
        Me.txtExp.Size = New System.Drawing.Size(100, 26)
        Me.txtExp.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 418)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 18)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Total Expense :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(628, 421)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Total Income   : "
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.ForeColor = System.Drawing.Color.Red
        Me.lblDays.Location = New System.Drawing.Point(319, 421)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(50, 18)
        Me.lblDays.TabIndex = 8
        Me.lblDays.Text = "Label9"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(223, 421)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 18)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Avg.Of Days :"
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDPart, Me.colAmt})
        Me.Dgv1.Location = New System.Drawing.Point(14, 466)
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.ReadOnly = True
        Me.Dgv1.RowHeadersVisible = False
        Me.Dgv1.Size = New System.Drawing.Size(622, 108)
        Me.Dgv1.TabIndex = 10
        '
        'colDPart
        '
        Me.colDPart.HeaderText = "Group"
        Me.colDPart.Name = "colDPart"
        Me.colDPart.ReadOnly = True
        Me.colDPart.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDPart.Width = 500
        '
        'colAmt
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colAmt.DefaultCellStyle = DataGridViewCellStyle6
        Me.colAmt.HeaderText = "Amount"
        Me.colAmt.Name = "colAmt"
        Me.colAmt.ReadOnly = True
        Me.colAmt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(268, 586)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(188, 18)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Collection Per Day=======>"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(462, 576)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(160, 26)
        Me.txtTotal.TabIndex = 13
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TradingAcc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 613)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Dgv1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.dtTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtFrom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtIncome)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtExp)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "TradingAcc"
        Me.Text = "TradingAcc"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNetLoss As System.Windows.Forms.TextBox
    Friend WithEvents txtNetProfit As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLoss As System.Windows.Forms.TextBox
    Friend WithEvents txtProfit As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtExp As System.Windows.Forms.TextBox
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents colSlNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDrGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDrPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCrGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCrPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmt As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
