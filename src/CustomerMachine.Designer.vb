<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerMachine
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCustID = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtplace = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btnprnt = New System.Windows.Forms.Button()
        Me.colSLNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colcompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colmeslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colcapacity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMachin = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colcst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMachineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCustID)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtphone)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtplace)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(655, 87)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customer Details"
        '
        'txtCustID
        '
        Me.txtCustID.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustID.Location = New System.Drawing.Point(461, 51)
        Me.txtCustID.Margin = New System.Windows.Forms.Padding(6)
        Me.txtCustID.Name = "txtCustID"
        Me.txtCustID.ReadOnly = True
        Me.txtCustID.Size = New System.Drawing.Size(167, 26)
        Me.txtCustID.TabIndex = 190
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(386, 56)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 18)
        Me.Label16.TabIndex = 191
        Me.Label16.Text = "CustID :"
        '
        'txtphone
        '
        Me.txtphone.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtphone.Location = New System.Drawing.Point(461, 22)
        Me.txtphone.Margin = New System.Windows.Forms.Padding(6)
        Me.txtphone.Name = "txtphone"
        Me.txtphone.ReadOnly = True
        Me.txtphone.Size = New System.Drawing.Size(167, 26)
        Me.txtphone.TabIndex = 188
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(386, 27)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 18)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "Phone :"
        '
        'txtplace
        '
        Me.txtplace.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtplace.Location = New System.Drawing.Point(85, 53)
        Me.txtplace.Margin = New System.Windows.Forms.Padding(6)
        Me.txtplace.Name = "txtplace"
        Me.txtplace.ReadOnly = True
        Me.txtplace.Size = New System.Drawing.Size(290, 26)
        Me.txtplace.TabIndex = 155
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 56)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 18)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "Place :"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(85, 23)
        Me.txtName.Margin = New System.Windows.Forms.Padding(6)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(290, 26)
        Me.txtName.TabIndex = 153
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.BackColor = System.Drawing.Color.Transparent
        Me.Label.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.Location = New System.Drawing.Point(23, 24)
        Me.Label.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(51, 18)
        Me.Label.TabIndex = 154
        Me.Label.Text = "Name :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgv)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 113)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(655, 338)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Machine Details"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSLNo, Me.Colcompany, Me.Colmodel, Me.Colmeslno, Me.Colcapacity, Me.Column5, Me.colMachin, Me.colcst, Me.coltin, Me.colAddress, Me.colMachineID})
        Me.dgv.Location = New System.Drawing.Point(9, 22)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(637, 303)
        Me.dgv.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel1.Controls.Add(Me.Btnprnt)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 466)
        Me.Panel1.TabIndex = 1
        '
        'Btnprnt
        '
        Me.Btnprnt.Location = New System.Drawing.Point(594, 93)
        Me.Btnprnt.Name = "Btnprnt"
        Me.Btnprnt.Size = New System.Drawing.Size(75, 26)
        Me.Btnprnt.TabIndex = 2
        Me.Btnprnt.Text = "Print"
        Me.Btnprnt.UseVisualStyleBackColor = True
        '
        'colSLNo
        '
        Me.colSLNo.HeaderText = "SlNo"
        Me.colSLNo.Name = "colSLNo"
        Me.colSLNo.ReadOnly = True
        Me.colSLNo.Width = 50
        '
        'Colcompany
        '
        Me.Colcompany.HeaderText = "Company"
        Me.Colcompany.Name = "Colcompany"
        Me.Colcompany.ReadOnly = True
        Me.Colcompany.Width = 170
        '
        'Colmodel
        '
        Me.Colmodel.HeaderText = "Model"
        Me.Colmodel.Name = "Colmodel"
        Me.Colmodel.ReadOnly = True
        Me.Colmodel.Width = 170
        '
        'Colmeslno
        '
        Me.Colmeslno.HeaderText = "MeSlNo"
        Me.Colmeslno.Name = "Colmeslno"
        Me.Colmeslno.ReadOnly = True
        Me.Colmeslno.Width = 170
        '
        'Colcapacity
        '
        Me.Colcapacity.HeaderText = "Capacity"
        Me.Colcapacity.Name = "Colcapacity"
        Me.Colcapacity.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Sencitivity"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'colMachin
        '
        Me.colMachin.HeaderText = ""
        Me.colMachin.Name = "colMachin"
        Me.colMachin.ReadOnly = True
        Me.colMachin.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colMachin.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colMachin.Width = 120
        '
        'colcst
        '
        Me.colcst.HeaderText = "cst"
        Me.colcst.Name = "colcst"
        Me.colcst.ReadOnly = True
        Me.colcst.Visible = False
        '
        'coltin
        '
        Me.coltin.HeaderText = "Tin"
        Me.coltin.Name = "coltin"
        Me.coltin.ReadOnly = True
        Me.coltin.Visible = False
        '
        'colAddress
        '
        Me.colAddress.HeaderText = "Address"
        Me.colAddress.Name = "colAddress"
        Me.colAddress.ReadOnly = True
        Me.colAddress.Visible = False
        '
        'colMachineID
        '
        Me.colMachineID.HeaderText = "MachineID"
        Me.colMachineID.Name = "colMachineID"
        Me.colMachineID.ReadOnly = True
        Me.colMachineID.Visible = False
        '
        'CustomerMachine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 466)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomerMachine"
        Me.Text = "CustomerMachine"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtplace As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents txtCustID As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btnprnt As System.Windows.Forms.Button
    Friend WithEvents colSLNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colcompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colmeslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colcapacity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachin As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colcst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
