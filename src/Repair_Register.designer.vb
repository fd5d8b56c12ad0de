<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Repair_Register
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtlicenceno = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtlicence = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coldate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coluser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colrepair = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colissuedate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colveri_amt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colreturndate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.dtpto = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(253, 4)
        Me.txtname.Name = "txtname"
        Me.txtname.ReadOnly = True
        Me.txtname.Size = New System.Drawing.Size(631, 27)
        Me.txtname.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(252, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name and address of the repairer :"
        '
        'txtlicenceno
        '
        Me.txtlicenceno.Location = New System.Drawing.Point(253, 36)
        Me.txtlicenceno.Name = "txtlicenceno"
        Me.txtlicenceno.ReadOnly = True
        Me.txtlicenceno.Size = New System.Drawing.Size(247, 27)
        Me.txtlicenceno.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "License No :"
        '
        'txtlicence
        '
        Me.txtlicence.Location = New System.Drawing.Point(652, 35)
        Me.txtlicence.Name = "txtlicence"
        Me.txtlicence.ReadOnly = True
        Me.txtlicence.Size = New System.Drawing.Size(231, 27)
        Me.txtlicence.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(516, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Date of licensing  :"
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colslno, Me.coldate, Me.coluser, Me.colrepair, Me.colissuedate, Me.colamt, Me.colveri_amt, Me.coltotal, Me.colreturndate})
        Me.dgv.Location = New System.Drawing.Point(2, 124)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(897, 461)
        Me.dgv.TabIndex = 15
        '
        'colslno
        '
        Me.colslno.HeaderText = "Slno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 60
        '
        'coldate
        '
        DataGridViewCellStyle21.Format = "d"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.coldate.DefaultCellStyle = DataGridViewCellStyle21
        Me.coldate.HeaderText = "Date"
        Me.coldate.Name = "coldate"
        Me.coldate.ReadOnly = True
        Me.coldate.Width = 120
        '
        'coluser
        '
        Me.coluser.HeaderText = "Name of the user from whom received "
        Me.coluser.Name = "coluser"
        Me.coluser.ReadOnly = True
        Me.coluser.Width = 180
        '
        'colrepair
        '
        Me.colrepair.HeaderText = "Items and their Nos booked for repair"
        Me.colrepair.Name = "colrepair"
        Me.colrepair.ReadOnly = True
        Me.colrepair.Width = 180
        '
        'colissuedate
        '
        Me.colissuedate.HeaderText = "Receipt No. and date of issue to the user"
        Me.colissuedate.Name = "colissuedate"
        Me.colissuedate.ReadOnly = True
        Me.colissuedate.Width = 180
        '
        'colamt
        '
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.colamt.DefaultCellStyle = DataGridViewCellStyle22
        Me.colamt.HeaderText = "Amount of repairing charges"
        Me.colamt.Name = "colamt"
        Me.colamt.ReadOnly = True
        '
        'colveri_amt
        '
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.colveri_amt.DefaultCellStyle = DataGridViewCellStyle23
        Me.colveri_amt.HeaderText = "Amount of verification fee"
        Me.colveri_amt.Name = "colveri_amt"
        Me.colveri_amt.ReadOnly = True
        Me.colveri_amt.Width = 150
        '
        'coltotal
        '
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.coltotal.DefaultCellStyle = DataGridViewCellStyle24
        Me.coltotal.HeaderText = "Total amount charged"
        Me.coltotal.Name = "coltotal"
        Me.coltotal.ReadOnly = True
        Me.coltotal.Width = 150
        '
        'colreturndate
        '
        DataGridViewCellStyle25.Format = "d"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.colreturndate.DefaultCellStyle = DataGridViewCellStyle25
        Me.colreturndate.HeaderText = "Date of return to the user"
        Me.colreturndate.Name = "colreturndate"
        Me.colreturndate.ReadOnly = True
        Me.colreturndate.Width = 150
        '
        'btnprint
        '
        Me.btnprint.Location = New System.Drawing.Point(483, 93)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(74, 26)
        Me.btnprint.TabIndex = 17
        Me.btnprint.Text = "Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnsearch)
        Me.GroupBox1.Controls.Add(Me.dtpto)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.dtpfrom)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(481, 53)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search By Date"
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(389, 26)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(75, 26)
        Me.btnsearch.TabIndex = 4
        Me.btnsearch.Text = "Search"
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
        'Repair_Register
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 588)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.txtlicence)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtlicenceno)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Repair_Register"
        Me.Text = "Repair_Register"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtlicenceno As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtlicence As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents dtpto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coluser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colrepair As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colissuedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colveri_amt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colreturndate As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
