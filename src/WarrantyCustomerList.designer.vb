<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarrantyCustomerList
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgviewmachine = New System.Windows.Forms.DataGridView()
        Me.colcustc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colph = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamcdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwithspare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txttotal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Btnprnt = New System.Windows.Forms.Button()
        CType(Me.dgviewmachine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(352, 9)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(162, 25)
        Me.dtpTo.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(315, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 17)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "To :"
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(127, 10)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(182, 25)
        Me.dtpFrom.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(72, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "From :"
        '
        'dgviewmachine
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Silver
        Me.dgviewmachine.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgviewmachine.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgviewmachine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewmachine.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colcustc, Me.colcname, Me.colph, Me.colComany, Me.colmodel, Me.colslno, Me.colamcdate, Me.colwithspare, Me.colamt, Me.colTo})
        Me.dgviewmachine.Location = New System.Drawing.Point(2, 43)
        Me.dgviewmachine.Margin = New System.Windows.Forms.Padding(2)
        Me.dgviewmachine.Name = "dgviewmachine"
        Me.dgviewmachine.ReadOnly = True
        Me.dgviewmachine.RowHeadersVisible = False
        Me.dgviewmachine.Size = New System.Drawing.Size(944, 539)
        Me.dgviewmachine.TabIndex = 16
        '
        'colcustc
        '
        Me.colcustc.FillWeight = 0.01043854!
        Me.colcustc.HeaderText = "Customer "
        Me.colcustc.Name = "colcustc"
        Me.colcustc.ReadOnly = True
        Me.colcustc.Width = 250
        '
        'colcname
        '
        Me.colcname.FillWeight = 0.0504949!
        Me.colcname.HeaderText = "Place"
        Me.colcname.Name = "colcname"
        Me.colcname.ReadOnly = True
        Me.colcname.Width = 220
        '
        'colph
        '
        Me.colph.FillWeight = 0.2477725!
        Me.colph.HeaderText = "Phone"
        Me.colph.Name = "colph"
        Me.colph.ReadOnly = True
        '
        'colComany
        '
        Me.colComany.FillWeight = 29.57104!
        Me.colComany.HeaderText = "Make"
        Me.colComany.Name = "colComany"
        Me.colComany.ReadOnly = True
        Me.colComany.Width = 125
        '
        'colmodel
        '
        Me.colmodel.FillWeight = 145.6365!
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        Me.colmodel.Width = 125
        '
        'colslno
        '
        Me.colslno.FillWeight = 717.259!
        Me.colslno.HeaderText = "MeSlno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 125
        '
        'colamcdate
        '
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colamcdate.DefaultCellStyle = DataGridViewCellStyle5
        Me.colamcdate.HeaderText = "Warranty from"
        Me.colamcdate.Name = "colamcdate"
        Me.colamcdate.ReadOnly = True
        '
        'colwithspare
        '
        Me.colwithspare.HeaderText = "WithSpare"
        Me.colwithspare.Name = "colwithspare"
        Me.colwithspare.ReadOnly = True
        Me.colwithspare.Visible = False
        '
        'colamt
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colamt.DefaultCellStyle = DataGridViewCellStyle6
        Me.colamt.HeaderText = "Amt"
        Me.colamt.Name = "colamt"
        Me.colamt.ReadOnly = True
        Me.colamt.Visible = False
        '
        'colTo
        '
        Me.colTo.HeaderText = "warranty To"
        Me.colTo.Name = "colTo"
        Me.colTo.ReadOnly = True
        '
        'txttotal
        '
        Me.txttotal.Location = New System.Drawing.Point(720, 592)
        Me.txttotal.Name = "txttotal"
        Me.txttotal.ReadOnly = True
        Me.txttotal.Size = New System.Drawing.Size(226, 25)
        Me.txttotal.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(657, 597)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Total  :"
        '
        'Btnprnt
        '
        Me.Btnprnt.Location = New System.Drawing.Point(529, 8)
        Me.Btnprnt.Name = "Btnprnt"
        Me.Btnprnt.Size = New System.Drawing.Size(75, 27)
        Me.Btnprnt.TabIndex = 19
        Me.Btnprnt.Text = "Print"
        Me.Btnprnt.UseVisualStyleBackColor = True
        '
        'WarrantyCustomerList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(946, 630)
        Me.Controls.Add(Me.Btnprnt)
        Me.Controls.Add(Me.txttotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgviewmachine)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "WarrantyCustomerList"
        Me.Text = "Warranty_Customer_List"
        CType(Me.dgviewmachine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgviewmachine As System.Windows.Forms.DataGridView
    Friend WithEvents txttotal As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents colcustc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colph As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamcdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwithspare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Btnprnt As System.Windows.Forms.Button
End Class
