<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class saletax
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
        Me.btnadd = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.cbotax = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colPurchaseNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbillno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDistributer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coldis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colfright = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnadd
        '
        Me.btnadd.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnadd.Location = New System.Drawing.Point(285, 43)
        Me.btnadd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(37, 27)
        Me.btnadd.TabIndex = 134
        Me.btnadd.Text = ">"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(8, 11)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 25)
        Me.Label6.TabIndex = 135
        Me.Label6.Text = "Tax Search"
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(742, 44)
        Me.btnprint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(54, 26)
        Me.btnprint.TabIndex = 133
        Me.btnprint.Text = "Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(669, 45)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(68, 25)
        Me.btnSearch.TabIndex = 132
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'cbotax
        '
        Me.cbotax.FormattingEnabled = True
        Me.cbotax.Items.AddRange(New Object() {"All"})
        Me.cbotax.Location = New System.Drawing.Point(117, 42)
        Me.cbotax.Margin = New System.Windows.Forms.Padding(4)
        Me.cbotax.Name = "cbotax"
        Me.cbotax.Size = New System.Drawing.Size(167, 28)
        Me.cbotax.TabIndex = 131
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(9, 50)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 20)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Search by Tax : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(513, 50)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 20)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "To :"
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(377, 11)
        Me.txtfyear.Margin = New System.Windows.Forms.Padding(4)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(184, 27)
        Me.txtfyear.TabIndex = 136
        Me.txtfyear.Visible = False
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(546, 43)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(115, 27)
        Me.dtpTo.TabIndex = 129
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(383, 43)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(122, 27)
        Me.dtpFrom.TabIndex = 127
        '
        'dgv
        '
        Me.dgv.BackgroundColor = System.Drawing.Color.White
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPurchaseNo, Me.colpdate, Me.colbillno, Me.colDistributer, Me.coltin, Me.colcst, Me.coltotal, Me.coldis, Me.colfright})
        Me.dgv.Location = New System.Drawing.Point(8, 78)
        Me.dgv.Margin = New System.Windows.Forms.Padding(4)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(956, 406)
        Me.dgv.TabIndex = 137
        '
        'colPurchaseNo
        '
        Me.colPurchaseNo.HeaderText = "PNo"
        Me.colPurchaseNo.Name = "colPurchaseNo"
        Me.colPurchaseNo.ReadOnly = True
        Me.colPurchaseNo.Width = 70
        '
        'colpdate
        '
        Me.colpdate.HeaderText = "Date"
        Me.colpdate.Name = "colpdate"
        '
        'colbillno
        '
        Me.colbillno.HeaderText = "InvoiceNo"
        Me.colbillno.Name = "colbillno"
        Me.colbillno.ReadOnly = True
        Me.colbillno.Width = 130
        '
        'colDistributer
        '
        Me.colDistributer.HeaderText = "Dealer"
        Me.colDistributer.Name = "colDistributer"
        Me.colDistributer.ReadOnly = True
        Me.colDistributer.Width = 200
        '
        'coltin
        '
        Me.coltin.HeaderText = "Tin No"
        Me.coltin.Name = "coltin"
        Me.coltin.ReadOnly = True
        Me.coltin.Width = 200
        '
        'colcst
        '
        Me.colcst.HeaderText = "Narration"
        Me.colcst.Name = "colcst"
        Me.colcst.ReadOnly = True
        Me.colcst.Width = 200
        '
        'coltotal
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.coltotal.DefaultCellStyle = DataGridViewCellStyle1
        Me.coltotal.HeaderText = "Grand Total"
        Me.coltotal.Name = "coltotal"
        Me.coltotal.ReadOnly = True
        Me.coltotal.Width = 150
        '
        'coldis
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.coldis.DefaultCellStyle = DataGridViewCellStyle2
        Me.coldis.HeaderText = "Discount Received"
        Me.coldis.Name = "coldis"
        Me.coldis.ReadOnly = True
        '
        'colfright
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colfright.DefaultCellStyle = DataGridViewCellStyle3
        Me.colfright.HeaderText = "Fright Received"
        Me.colfright.Name = "colfright"
        Me.colfright.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(330, 50)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 20)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "From :"
        '
        'saletax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(977, 497)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.cbotax)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "saletax"
        Me.Text = "saletax"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents cbotax As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents colPurchaseNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbillno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDistributer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colfright As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
