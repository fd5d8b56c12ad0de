<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StamprequestReport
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.dgvmaster = New System.Windows.Forms.DataGridView()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTotalCn = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTotalC = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.colbtnSelect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPanchayath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLmo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCircle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAtsite = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colConveyance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCollected = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReqid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbtnremove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colqty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSensitivity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcollectedamt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txttotfee = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.dgvmaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(187, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "To"
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(64, 8)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(116, 26)
        Me.dtpFrom.TabIndex = 2
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(219, 7)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(116, 26)
        Me.dtpTo.TabIndex = 3
        '
        'dgvmaster
        '
        Me.dgvmaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvmaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnSelect, Me.colDate, Me.colPanchayath, Me.colLmo, Me.colCircle, Me.colNos, Me.colAtsite, Me.colConveyance, Me.colCollected, Me.colTotal, Me.colReqid})
        Me.dgvmaster.Location = New System.Drawing.Point(6, 38)
        Me.dgvmaster.Name = "dgvmaster"
        Me.dgvmaster.Size = New System.Drawing.Size(902, 206)
        Me.dgvmaster.TabIndex = 4
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnremove, Me.colqty, Me.colCompany, Me.colModel, Me.colMax, Me.colMin, Me.colSensitivity, Me.colClass, Me.colSlno, Me.colFee, Me.colcollectedamt1})
        Me.dgv.Location = New System.Drawing.Point(5, 270)
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New System.Drawing.Size(902, 285)
        Me.dgv.TabIndex = 155
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.Controls.Add(Me.txttotfee)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtTotalCn)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtTotal)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtTotalC)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.Controls.Add(Me.dtpTo)
        Me.Panel1.Controls.Add(Me.dgvmaster)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.dtpFrom)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(914, 606)
        Me.Panel1.TabIndex = 156
        '
        'txtTotalCn
        '
        Me.txtTotalCn.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCn.Location = New System.Drawing.Point(554, 564)
        Me.txtTotalCn.Name = "txtTotalCn"
        Me.txtTotalCn.ReadOnly = True
        Me.txtTotalCn.Size = New System.Drawing.Size(148, 26)
        Me.txtTotalCn.TabIndex = 161
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(472, 568)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 18)
        Me.Label5.TabIndex = 160
        Me.Label5.Text = "Total Cnvy."
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(760, 562)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(148, 26)
        Me.txtTotal.TabIndex = 159
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(708, 566)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 18)
        Me.Label4.TabIndex = 158
        Me.Label4.Text = "Total :"
        '
        'txtTotalC
        '
        Me.txtTotalC.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalC.Location = New System.Drawing.Point(73, 563)
        Me.txtTotalC.Name = "txtTotalC"
        Me.txtTotalC.ReadOnly = True
        Me.txtTotalC.Size = New System.Drawing.Size(148, 26)
        Me.txtTotalC.TabIndex = 157
        Me.txtTotalC.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 569)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 18)
        Me.Label3.TabIndex = 156
        Me.Label3.Text = "Collected :"
        Me.Label3.Visible = False
        '
        'colbtnSelect
        '
        Me.colbtnSelect.HeaderText = ""
        Me.colbtnSelect.Name = "colbtnSelect"
        Me.colbtnSelect.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colbtnSelect.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colbtnSelect.Text = "Select"
        Me.colbtnSelect.UseColumnTextForButtonValue = True
        '
        'colDate
        '
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        '
        'colPanchayath
        '
        Me.colPanchayath.HeaderText = "Panchayath"
        Me.colPanchayath.Name = "colPanchayath"
        '
        'colLmo
        '
        Me.colLmo.HeaderText = "Lmo"
        Me.colLmo.Name = "colLmo"
        '
        'colCircle
        '
        Me.colCircle.HeaderText = "Circle"
        Me.colCircle.Name = "colCircle"
        '
        'colNos
        '
        Me.colNos.HeaderText = "No of Machine"
        Me.colNos.Name = "colNos"
        '
        'colAtsite
        '
        Me.colAtsite.HeaderText = "Atsite"
        Me.colAtsite.Name = "colAtsite"
        '
        'colConveyance
        '
        Me.colConveyance.HeaderText = "Conveyance"
        Me.colConveyance.Name = "colConveyance"
        '
        'colCollected
        '
        Me.colCollected.HeaderText = "Collected"
        Me.colCollected.Name = "colCollected"
        Me.colCollected.ReadOnly = True
        Me.colCollected.Visible = False
        '
        'colTotal
        '
        Me.colTotal.HeaderText = "Total"
        Me.colTotal.Name = "colTotal"
        '
        'colReqid
        '
        Me.colReqid.HeaderText = "Req Id"
        Me.colReqid.Name = "colReqid"
        '
        'colbtnremove
        '
        Me.colbtnremove.HeaderText = ""
        Me.colbtnremove.Name = "colbtnremove"
        Me.colbtnremove.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colbtnremove.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colbtnremove.Text = "Remove"
        Me.colbtnremove.UseColumnTextForButtonValue = True
        Me.colbtnremove.Visible = False
        Me.colbtnremove.Width = 80
        '
        'colqty
        '
        Me.colqty.HeaderText = "Qty"
        Me.colqty.Name = "colqty"
        Me.colqty.Width = 60
        '
        'colCompany
        '
        Me.colCompany.HeaderText = "Make"
        Me.colCompany.Name = "colCompany"
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        '
        'colMax
        '
        Me.colMax.HeaderText = "Max"
        Me.colMax.Name = "colMax"
        '
        'colMin
        '
        Me.colMin.HeaderText = "Min"
        Me.colMin.Name = "colMin"
        '
        'colSensitivity
        '
        Me.colSensitivity.HeaderText = "e"
        Me.colSensitivity.Name = "colSensitivity"
        '
        'colClass
        '
        Me.colClass.HeaderText = "Class"
        Me.colClass.Name = "colClass"
        '
        'colSlno
        '
        Me.colSlno.HeaderText = "Slno"
        Me.colSlno.Name = "colSlno"
        '
        'colFee
        '
        Me.colFee.HeaderText = "Fees"
        Me.colFee.Name = "colFee"
        '
        'colcollectedamt1
        '
        Me.colcollectedamt1.HeaderText = "Collected"
        Me.colcollectedamt1.Name = "colcollectedamt1"
        '
        'txttotfee
        '
        Me.txttotfee.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotfee.Location = New System.Drawing.Point(317, 563)
        Me.txttotfee.Name = "txttotfee"
        Me.txttotfee.ReadOnly = True
        Me.txttotfee.Size = New System.Drawing.Size(148, 26)
        Me.txttotfee.TabIndex = 163
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(245, 567)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 18)
        Me.Label6.TabIndex = 162
        Me.Label6.Text = "Total Fee."
        '
        'StamprequestReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(914, 606)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "StamprequestReport"
        Me.Text = "StamprequestReport"
        CType(Me.dgvmaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvmaster As System.Windows.Forms.DataGridView
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalC As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCn As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents colbtnSelect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPanchayath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLmo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCircle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAtsite As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colConveyance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCollected As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReqid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbtnremove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colqty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSensitivity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcollectedamt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txttotfee As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
