<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatusReport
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
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmeslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpqty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsqty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colprofit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpercent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colActualSellingPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProfitPercent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtgprofit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colslno, Me.colmeslno, Me.colcompany, Me.colmodel, Me.colpqty, Me.colsqty, Me.colpprice, Me.colsprice, Me.colprofit, Me.colpercent, Me.colActualSellingPrice, Me.colProfitPercent})
        Me.dgv.Location = New System.Drawing.Point(1, 41)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(948, 469)
        Me.dgv.TabIndex = 12
        '
        'colslno
        '
        Me.colslno.HeaderText = "slno"
        Me.colslno.Name = "colslno"
        Me.colslno.Width = 70
        '
        'colmeslno
        '
        Me.colmeslno.HeaderText = "M/C No"
        Me.colmeslno.Name = "colmeslno"
        Me.colmeslno.ReadOnly = True
        '
        'colcompany
        '
        Me.colcompany.HeaderText = "Company"
        Me.colcompany.Name = "colcompany"
        Me.colcompany.ReadOnly = True
        Me.colcompany.Width = 150
        '
        'colmodel
        '
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.Width = 150
        '
        'colpqty
        '
        Me.colpqty.HeaderText = "P_Qty"
        Me.colpqty.Name = "colpqty"
        Me.colpqty.Width = 95
        '
        'colsqty
        '
        Me.colsqty.HeaderText = "S_Qty"
        Me.colsqty.Name = "colsqty"
        Me.colsqty.ReadOnly = True
        '
        'colpprice
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colpprice.DefaultCellStyle = DataGridViewCellStyle1
        Me.colpprice.HeaderText = "P_price"
        Me.colpprice.Name = "colpprice"
        Me.colpprice.Width = 120
        '
        'colsprice
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colsprice.DefaultCellStyle = DataGridViewCellStyle2
        Me.colsprice.HeaderText = "S_Up"
        Me.colsprice.Name = "colsprice"
        Me.colsprice.Width = 105
        '
        'colprofit
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colprofit.DefaultCellStyle = DataGridViewCellStyle3
        Me.colprofit.HeaderText = "Profit_Amt"
        Me.colprofit.Name = "colprofit"
        Me.colprofit.Width = 120
        '
        'colpercent
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colpercent.DefaultCellStyle = DataGridViewCellStyle4
        Me.colpercent.HeaderText = "Percentage"
        Me.colpercent.Name = "colpercent"
        Me.colpercent.Width = 120
        '
        'colActualSellingPrice
        '
        Me.colActualSellingPrice.HeaderText = "SoldPrice"
        Me.colActualSellingPrice.Name = "colActualSellingPrice"
        '
        'colProfitPercent
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colProfitPercent.DefaultCellStyle = DataGridViewCellStyle5
        Me.colProfitPercent.HeaderText = "ActualProfitPercent"
        Me.colProfitPercent.Name = "colProfitPercent"
        Me.colProfitPercent.Width = 150
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(382, 10)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(67, 25)
        Me.btnsearch.TabIndex = 17
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'dtp2
        '
        Me.dtp2.Location = New System.Drawing.Point(251, 10)
        Me.dtp2.Name = "dtp2"
        Me.dtp2.Size = New System.Drawing.Size(127, 25)
        Me.dtp2.TabIndex = 16
        '
        'dtp1
        '
        Me.dtp1.Location = New System.Drawing.Point(83, 11)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(127, 25)
        Me.dtp1.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(215, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "To :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "From :"
        '
        'txtgprofit
        '
        Me.txtgprofit.Location = New System.Drawing.Point(552, 519)
        Me.txtgprofit.Name = "txtgprofit"
        Me.txtgprofit.Size = New System.Drawing.Size(188, 25)
        Me.txtgprofit.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(495, 523)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 17)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Total :"
        '
        'StatusReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(950, 553)
        Me.Controls.Add(Me.txtgprofit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnsearch)
        Me.Controls.Add(Me.dtp2)
        Me.Controls.Add(Me.dtp1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "StatusReport"
        Me.Text = "StatusReport"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmeslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpqty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsqty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colprofit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpercent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colActualSellingPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProfitPercent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtgprofit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
