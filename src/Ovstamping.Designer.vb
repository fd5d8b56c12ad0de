<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ovstamping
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMeslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMachineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMeslno = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMachineID = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpStampDate = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtStampingQuarter = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbopanchayath = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtlmo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtlmoregion = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtcertno = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtStampCharge = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblno = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Stamping Entry"
        Me.Label1.AutoSize = True
        '
        'dgv1
        '
        Me.dgv1.BackgroundColor = System.Drawing.Color.White
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelect, Me.colCompany, Me.colModel, Me.colMeslno, Me.colMachineID})
        Me.dgv1.Location = New System.Drawing.Point(12, 40)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(520, 460)
        Me.dgv1.TabIndex = 1
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.AllowUserToDeleteRows = False
        Me.dgv1.RowHeadersVisible = False
        '
        'colSelect
        '
        Me.colSelect.HeaderText = "Select"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Width = 60
        '
        'colCompany
        '
        Me.colCompany.HeaderText = "Make"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.Width = 120
        Me.colCompany.ReadOnly = True
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.Width = 120
        Me.colModel.ReadOnly = True
        '
        'colMeslno
        '
        Me.colMeslno.HeaderText = "MeSlNo"
        Me.colMeslno.Name = "colMeslno"
        Me.colMeslno.Width = 110
        Me.colMeslno.ReadOnly = True
        '
        'colMachineID
        '
        Me.colMachineID.HeaderText = "MachineID"
        Me.colMachineID.Name = "colMachineID"
        Me.colMachineID.Width = 90
        Me.colMachineID.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(545, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(370, 170)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.Text = "Machine Details"
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCompany)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtModel)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtMeslno)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtMachineID)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Make :"
        Me.Label2.AutoSize = True
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(130, 27)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(220, 25)
        Me.txtCompany.TabIndex = 4
        Me.txtCompany.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Model :"
        Me.Label3.AutoSize = True
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(130, 62)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(220, 25)
        Me.txtModel.TabIndex = 6
        Me.txtModel.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "MeSlno :"
        Me.Label4.AutoSize = True
        '
        'txtMeslno
        '
        Me.txtMeslno.Location = New System.Drawing.Point(130, 97)
        Me.txtMeslno.Name = "txtMeslno"
        Me.txtMeslno.Size = New System.Drawing.Size(220, 25)
        Me.txtMeslno.TabIndex = 8
        Me.txtMeslno.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Machine ID :"
        Me.Label5.AutoSize = True
        '
        'txtMachineID
        '
        Me.txtMachineID.Location = New System.Drawing.Point(130, 132)
        Me.txtMachineID.Name = "txtMachineID"
        Me.txtMachineID.Size = New System.Drawing.Size(220, 25)
        Me.txtMachineID.TabIndex = 10
        Me.txtMachineID.ReadOnly = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(545, 215)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(370, 285)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.Text = "Stamping Details"
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.dtpStampDate)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtStampingQuarter)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cbopanchayath)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtlmo)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtlmoregion)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtcertno)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtStampCharge)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Stamping Date :"
        Me.Label6.AutoSize = True
        '
        'dtpStampDate
        '
        Me.dtpStampDate.Location = New System.Drawing.Point(150, 27)
        Me.dtpStampDate.Name = "dtpStampDate"
        Me.dtpStampDate.Size = New System.Drawing.Size(200, 25)
        Me.dtpStampDate.TabIndex = 13
        Me.dtpStampDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 17)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Stamping Quarter :"
        Me.Label7.AutoSize = True
        '
        'txtStampingQuarter
        '
        Me.txtStampingQuarter.Location = New System.Drawing.Point(150, 62)
        Me.txtStampingQuarter.Name = "txtStampingQuarter"
        Me.txtStampingQuarter.Size = New System.Drawing.Size(200, 25)
        Me.txtStampingQuarter.TabIndex = 15
        Me.txtStampingQuarter.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 17)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Stamping Office :"
        Me.Label8.AutoSize = True
        '
        'cbopanchayath
        '
        Me.cbopanchayath.Location = New System.Drawing.Point(150, 97)
        Me.cbopanchayath.Name = "cbopanchayath"
        Me.cbopanchayath.Size = New System.Drawing.Size(200, 25)
        Me.cbopanchayath.TabIndex = 17
        Me.cbopanchayath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 135)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 17)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Lmo :"
        Me.Label9.AutoSize = True
        '
        'txtlmo
        '
        Me.txtlmo.Location = New System.Drawing.Point(150, 132)
        Me.txtlmo.Name = "txtlmo"
        Me.txtlmo.Size = New System.Drawing.Size(200, 25)
        Me.txtlmo.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 17)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Lmo Circle :"
        Me.Label10.AutoSize = True
        '
        'txtlmoregion
        '
        Me.txtlmoregion.Location = New System.Drawing.Point(150, 167)
        Me.txtlmoregion.Name = "txtlmoregion"
        Me.txtlmoregion.Size = New System.Drawing.Size(200, 25)
        Me.txtlmoregion.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 17)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Certificate No :"
        Me.Label11.AutoSize = True
        '
        'txtcertno
        '
        Me.txtcertno.Location = New System.Drawing.Point(150, 202)
        Me.txtcertno.Name = "txtcertno"
        Me.txtcertno.Size = New System.Drawing.Size(200, 25)
        Me.txtcertno.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 240)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(10, 17)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Stamping Charge :"
        Me.Label12.AutoSize = True
        '
        'txtStampCharge
        '
        Me.txtStampCharge.Location = New System.Drawing.Point(150, 237)
        Me.txtStampCharge.Name = "txtStampCharge"
        Me.txtStampCharge.Size = New System.Drawing.Size(200, 25)
        Me.txtStampCharge.TabIndex = 25
        Me.txtStampCharge.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 515)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 17)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "No. of machines :"
        Me.Label13.AutoSize = True
        '
        'lblno
        '
        Me.lblno.Location = New System.Drawing.Point(140, 515)
        Me.lblno.Name = "lblno"
        Me.lblno.Size = New System.Drawing.Size(10, 17)
        Me.lblno.TabIndex = 27
        Me.lblno.Text = "0"
        Me.lblno.AutoSize = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(545, 510)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.TabIndex = 28
        Me.btnSave.Text = "Save"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(645, 510)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(90, 30)
        Me.btnRemove.TabIndex = 29
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(825, 510)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.TabIndex = 30
        Me.btnClose.Text = "Close"
        '
        'Ovstamping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 560)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblno)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Ovstamping"
        Me.Text = "OV Stamping"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMeslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMachineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMeslno As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMachineID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpStampDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtStampingQuarter As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbopanchayath As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtlmo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtlmoregion As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtcertno As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtStampCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblno As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
