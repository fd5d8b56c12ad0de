<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dealer_Register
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtdealer = New System.Windows.Forms.TextBox()
        Me.txtmeasure = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtlicenceno = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtparti = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtcategory = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmonth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colu_stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cols_stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colo_stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsoldstock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coldis_state = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsoldout = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coloutside_dis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colstate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltotalsold = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colremark = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.dtpto = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(238, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name and address of the dealer :"
        '
        'txtdealer
        '
        Me.txtdealer.Location = New System.Drawing.Point(268, 3)
        Me.txtdealer.Name = "txtdealer"
        Me.txtdealer.ReadOnly = True
        Me.txtdealer.Size = New System.Drawing.Size(638, 27)
        Me.txtdealer.TabIndex = 1
        '
        'txtmeasure
        '
        Me.txtmeasure.Location = New System.Drawing.Point(267, 34)
        Me.txtmeasure.Name = "txtmeasure"
        Me.txtmeasure.Size = New System.Drawing.Size(230, 27)
        Me.txtmeasure.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(-4, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(275, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Description of the weight or measure :"
        '
        'txtlicenceno
        '
        Me.txtlicenceno.Location = New System.Drawing.Point(268, 65)
        Me.txtlicenceno.Name = "txtlicenceno"
        Me.txtlicenceno.ReadOnly = True
        Me.txtlicenceno.Size = New System.Drawing.Size(228, 27)
        Me.txtlicenceno.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(133, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Dealer licence No :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(506, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(272, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Date on which the licence was issued :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(574, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(204, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Period of validity of licence :"
        '
        'txtparti
        '
        Me.txtparti.Location = New System.Drawing.Point(442, 97)
        Me.txtparti.Name = "txtparti"
        Me.txtparti.Size = New System.Drawing.Size(464, 27)
        Me.txtparti.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(442, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Particulars of order,if any suspending or revoking the licence  :"
        '
        'txtcategory
        '
        Me.txtcategory.Location = New System.Drawing.Point(444, 128)
        Me.txtcategory.Name = "txtcategory"
        Me.txtcategory.Size = New System.Drawing.Size(462, 27)
        Me.txtcategory.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(89, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(357, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Category of weight or measure(Category A or B)  :"
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colslno, Me.colmonth, Me.colu_stock, Me.cols_stock, Me.colo_stock, Me.coltot, Me.colsoldstock, Me.coldis_state, Me.colsoldout, Me.coloutside_dis, Me.colstate, Me.coltotalsold, Me.colbal, Me.colremark})
        Me.dgv.Location = New System.Drawing.Point(2, 213)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(907, 404)
        Me.dgv.TabIndex = 14
        '
        'colslno
        '
        Me.colslno.HeaderText = "Slno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 60
        '
        'colmonth
        '
        Me.colmonth.HeaderText = "Month"
        Me.colmonth.Name = "colmonth"
        Me.colmonth.ReadOnly = True
        Me.colmonth.Width = 80
        '
        'colu_stock
        '
        Me.colu_stock.HeaderText = "Unsold stock from the previous mont"
        Me.colu_stock.Name = "colu_stock"
        Me.colu_stock.ReadOnly = True
        Me.colu_stock.Width = 150
        '
        'cols_stock
        '
        Me.cols_stock.HeaderText = "Brought from within the state during the month"
        Me.cols_stock.Name = "cols_stock"
        Me.cols_stock.ReadOnly = True
        Me.cols_stock.Width = 150
        '
        'colo_stock
        '
        Me.colo_stock.HeaderText = "Brought from outside the state during the month"
        Me.colo_stock.Name = "colo_stock"
        Me.colo_stock.ReadOnly = True
        Me.colo_stock.Width = 150
        '
        'coltot
        '
        Me.coltot.HeaderText = "Total Stock"
        Me.coltot.Name = "coltot"
        Me.coltot.ReadOnly = True
        '
        'colsoldstock
        '
        Me.colsoldstock.HeaderText = "No.of items sold within the state"
        Me.colsoldstock.Name = "colsoldstock"
        Me.colsoldstock.ReadOnly = True
        Me.colsoldstock.Width = 150
        '
        'coldis_state
        '
        Me.coldis_state.HeaderText = "Dispatch voucher no. and date within the state"
        Me.coldis_state.Name = "coldis_state"
        Me.coldis_state.ReadOnly = True
        Me.coldis_state.Width = 150
        '
        'colsoldout
        '
        Me.colsoldout.HeaderText = "No.of items sold outside the state"
        Me.colsoldout.Name = "colsoldout"
        Me.colsoldout.ReadOnly = True
        Me.colsoldout.Width = 150
        '
        'coloutside_dis
        '
        Me.coloutside_dis.HeaderText = "Dispatch voucher No. and date outside the state"
        Me.coloutside_dis.Name = "coloutside_dis"
        Me.coloutside_dis.ReadOnly = True
        Me.coloutside_dis.Width = 150
        '
        'colstate
        '
        Me.colstate.HeaderText = "Name of the state"
        Me.colstate.Name = "colstate"
        Me.colstate.ReadOnly = True
        '
        'coltotalsold
        '
        Me.coltotalsold.HeaderText = "Total Sold"
        Me.coltotalsold.Name = "coltotalsold"
        Me.coltotalsold.ReadOnly = True
        '
        'colbal
        '
        Me.colbal.HeaderText = "Balance"
        Me.colbal.Name = "colbal"
        Me.colbal.ReadOnly = True
        '
        'colremark
        '
        Me.colremark.HeaderText = "Remarks"
        Me.colremark.Name = "colremark"
        Me.colremark.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnsearch)
        Me.GroupBox1.Controls.Add(Me.dtpto)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.dtpfrom)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(348, 155)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(481, 55)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search By Date"
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(389, 26)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(75, 26)
        Me.btnsearch.TabIndex = 4
        Me.btnsearch.Text = "&Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'dtpto
        '
        Me.dtpto.Location = New System.Drawing.Point(247, 26)
        Me.dtpto.Name = "dtpto"
        Me.dtpto.Size = New System.Drawing.Size(138, 27)
        Me.dtpto.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(212, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "To :"
        '
        'dtpfrom
        '
        Me.dtpfrom.Location = New System.Drawing.Point(64, 27)
        Me.dtpfrom.Name = "dtpfrom"
        Me.dtpfrom.Size = New System.Drawing.Size(138, 27)
        Me.dtpfrom.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "From :"
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(831, 181)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(75, 26)
        Me.btnprint.TabIndex = 16
        Me.btnprint.Text = "&Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'dtp2
        '
        Me.dtp2.Location = New System.Drawing.Point(775, 67)
        Me.dtp2.Name = "dtp2"
        Me.dtp2.Size = New System.Drawing.Size(131, 27)
        Me.dtp2.TabIndex = 17
        '
        'dtp1
        '
        Me.dtp1.Location = New System.Drawing.Point(775, 34)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(130, 27)
        Me.dtp1.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Remarks :"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(96, 178)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(246, 27)
        Me.txtRemarks.TabIndex = 20
        '
        'Dealer_Register
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 619)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dtp1)
        Me.Controls.Add(Me.dtp2)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.txtcategory)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtparti)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtlicenceno)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtmeasure)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtdealer)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Dealer_Register"
        Me.Text = "Dealer_Register"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtdealer As System.Windows.Forms.TextBox
    Friend WithEvents txtmeasure As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtlicenceno As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtparti As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtcategory As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents dtpto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmonth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colu_stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cols_stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colo_stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsoldstock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldis_state As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsoldout As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coloutside_dis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colstate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltotalsold As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colremark As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
End Class
