<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stampingDetails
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
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbopanchayath = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbolmo = New System.Windows.Forms.ComboBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSlno1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcapacity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStampdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcertno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpanchayath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.collmo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcircle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colplace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colphone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcharge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltodate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblcount = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 17)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Stamping Report"
        Me.Label13.AutoSize = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(965, 60)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "Search"
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpFrom)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpTo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cbopanchayath)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbolmo)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "From :"
        Me.Label1.AutoSize = True
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(60, 24)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(130, 25)
        Me.dtpFrom.TabIndex = 3
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(200, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "To :"
        Me.Label2.AutoSize = True
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(235, 24)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(130, 25)
        Me.dtpTo.TabIndex = 5
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(380, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Panchayath :"
        Me.Label3.AutoSize = True
        '
        'cbopanchayath
        '
        Me.cbopanchayath.Location = New System.Drawing.Point(475, 24)
        Me.cbopanchayath.Name = "cbopanchayath"
        Me.cbopanchayath.Size = New System.Drawing.Size(160, 25)
        Me.cbopanchayath.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(645, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Lmo :"
        Me.Label4.AutoSize = True
        '
        'cbolmo
        '
        Me.cbolmo.Location = New System.Drawing.Point(690, 24)
        Me.cbolmo.Name = "cbolmo"
        Me.cbolmo.Size = New System.Drawing.Size(160, 25)
        Me.cbolmo.TabIndex = 9
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(860, 21)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(90, 30)
        Me.btnSearch.TabIndex = 10
        Me.btnSearch.Text = "Search"
        '
        'dgv
        '
        Me.dgv.BackgroundColor = System.Drawing.Color.White
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colslno, Me.colCompany, Me.colModel, Me.colSlno1, Me.colcapacity, Me.colStampdate, Me.colcertno, Me.colpanchayath, Me.collmo, Me.colcircle, Me.colname, Me.colplace, Me.colphone, Me.colcharge, Me.coltodate})
        Me.dgv.Location = New System.Drawing.Point(12, 100)
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New System.Drawing.Size(965, 400)
        Me.dgv.TabIndex = 11
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.RowHeadersVisible = False
        Me.dgv.ReadOnly = True
        '
        'colslno
        '
        Me.colslno.HeaderText = "SlNo"
        Me.colslno.Name = "colslno"
        Me.colslno.Width = 45
        Me.colslno.ReadOnly = True
        '
        'colCompany
        '
        Me.colCompany.HeaderText = "Make"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.Width = 100
        Me.colCompany.ReadOnly = True
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.Width = 100
        Me.colModel.ReadOnly = True
        '
        'colSlno1
        '
        Me.colSlno1.HeaderText = "McNo"
        Me.colSlno1.Name = "colSlno1"
        Me.colSlno1.Width = 90
        Me.colSlno1.ReadOnly = True
        '
        'colcapacity
        '
        Me.colcapacity.HeaderText = "Capacity"
        Me.colcapacity.Name = "colcapacity"
        Me.colcapacity.Width = 80
        Me.colcapacity.ReadOnly = True
        '
        'colStampdate
        '
        Me.colStampdate.HeaderText = "StampingDate"
        Me.colStampdate.Name = "colStampdate"
        Me.colStampdate.Width = 95
        Me.colStampdate.ReadOnly = True
        '
        'colcertno
        '
        Me.colcertno.HeaderText = "CertNo"
        Me.colcertno.Name = "colcertno"
        Me.colcertno.Width = 80
        Me.colcertno.ReadOnly = True
        '
        'colpanchayath
        '
        Me.colpanchayath.HeaderText = "Panchayath"
        Me.colpanchayath.Name = "colpanchayath"
        Me.colpanchayath.Width = 100
        Me.colpanchayath.ReadOnly = True
        '
        'collmo
        '
        Me.collmo.HeaderText = "LMO"
        Me.collmo.Name = "collmo"
        Me.collmo.Width = 80
        Me.collmo.ReadOnly = True
        '
        'colcircle
        '
        Me.colcircle.HeaderText = "LMO Circle"
        Me.colcircle.Name = "colcircle"
        Me.colcircle.Width = 90
        Me.colcircle.ReadOnly = True
        '
        'colname
        '
        Me.colname.HeaderText = "Name"
        Me.colname.Name = "colname"
        Me.colname.Width = 110
        Me.colname.ReadOnly = True
        '
        'colplace
        '
        Me.colplace.HeaderText = "Place"
        Me.colplace.Name = "colplace"
        Me.colplace.Width = 90
        Me.colplace.ReadOnly = True
        '
        'colphone
        '
        Me.colphone.HeaderText = "Phone"
        Me.colphone.Name = "colphone"
        Me.colphone.Width = 90
        Me.colphone.ReadOnly = True
        '
        'colcharge
        '
        Me.colcharge.HeaderText = "Charge"
        Me.colcharge.Name = "colcharge"
        Me.colcharge.Width = 70
        Me.colcharge.ReadOnly = True
        '
        'coltodate
        '
        Me.coltodate.HeaderText = "ToDate"
        Me.coltodate.Name = "coltodate"
        Me.coltodate.Width = 95
        Me.coltodate.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 515)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Count :"
        Me.Label5.AutoSize = True
        '
        'lblcount
        '
        Me.lblcount.Location = New System.Drawing.Point(75, 515)
        Me.lblcount.Name = "lblcount"
        Me.lblcount.Size = New System.Drawing.Size(10, 17)
        Me.lblcount.TabIndex = 13
        Me.lblcount.Text = "0"
        Me.lblcount.AutoSize = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(160, 515)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Total Charge :"
        Me.Label6.AutoSize = True
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(270, 515)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(10, 17)
        Me.lblTotal.TabIndex = 15
        Me.lblTotal.Text = "0"
        Me.lblTotal.AutoSize = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(887, 510)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        '
        'stampingDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 560)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblcount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label13)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "stampingDetails"
        Me.Text = "Stamping Report"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbopanchayath As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbolmo As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSlno1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcapacity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStampdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcertno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpanchayath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents collmo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcircle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcharge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltodate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblcount As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
