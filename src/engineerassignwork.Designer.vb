<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class engineerassignwork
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboEngineer = New System.Windows.Forms.ComboBox()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.dgvComplaints = New System.Windows.Forms.DataGridView()
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colcno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcustname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colplace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colphone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmeslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcomplaint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvAssigned = New System.Windows.Forms.DataGridView()
        Me.colSelect2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colcno2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colservicedate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colengineer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcustname2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcomplaint2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAssign = New System.Windows.Forms.Button()
        Me.btnUnassign = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgvComplaints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAssigned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Assign Work"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Engineer :"
        '
        'cboEngineer
        '
        Me.cboEngineer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEngineer.Location = New System.Drawing.Point(90, 41)
        Me.cboEngineer.Name = "cboEngineer"
        Me.cboEngineer.Size = New System.Drawing.Size(220, 21)
        Me.cboEngineer.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(330, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Date :"
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(375, 41)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpDate.TabIndex = 1
        '
        'dgvComplaints
        '
        Me.dgvComplaints.AllowUserToAddRows = False
        Me.dgvComplaints.AllowUserToDeleteRows = False
        Me.dgvComplaints.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelect, Me.colcno, Me.colcdate, Me.colcustname, Me.colplace, Me.colphone, Me.colcompany, Me.colmodel, Me.colmeslno, Me.colcomplaint})
        Me.dgvComplaints.Location = New System.Drawing.Point(12, 72)
        Me.dgvComplaints.Name = "dgvComplaints"
        Me.dgvComplaints.RowHeadersVisible = False
        Me.dgvComplaints.Size = New System.Drawing.Size(860, 230)
        Me.dgvComplaints.TabIndex = 2
        '
        'colSelect
        '
        Me.colSelect.HeaderText = ""
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Width = 30
        '
        'colcno
        '
        Me.colcno.HeaderText = "Complaint No"
        Me.colcno.Name = "colcno"
        Me.colcno.ReadOnly = True
        '
        'colcdate
        '
        Me.colcdate.HeaderText = "Date"
        Me.colcdate.Name = "colcdate"
        Me.colcdate.ReadOnly = True
        '
        'colcustname
        '
        Me.colcustname.HeaderText = "Customer"
        Me.colcustname.Name = "colcustname"
        Me.colcustname.ReadOnly = True
        '
        'colplace
        '
        Me.colplace.HeaderText = "Place"
        Me.colplace.Name = "colplace"
        Me.colplace.ReadOnly = True
        '
        'colphone
        '
        Me.colphone.HeaderText = "Phone"
        Me.colphone.Name = "colphone"
        Me.colphone.ReadOnly = True
        '
        'colcompany
        '
        Me.colcompany.HeaderText = "Make"
        Me.colcompany.Name = "colcompany"
        Me.colcompany.ReadOnly = True
        '
        'colmodel
        '
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        '
        'colmeslno
        '
        Me.colmeslno.HeaderText = "MeSlno"
        Me.colmeslno.Name = "colmeslno"
        Me.colmeslno.ReadOnly = True
        '
        'colcomplaint
        '
        Me.colcomplaint.HeaderText = "Complaint"
        Me.colcomplaint.Name = "colcomplaint"
        Me.colcomplaint.ReadOnly = True
        Me.colcomplaint.Width = 200
        '
        'btnAssign
        '
        Me.btnAssign.Location = New System.Drawing.Point(12, 308)
        Me.btnAssign.Name = "btnAssign"
        Me.btnAssign.Size = New System.Drawing.Size(90, 28)
        Me.btnAssign.TabIndex = 3
        Me.btnAssign.Text = "&Assign"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 348)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Assigned works not completed"
        '
        'dgvAssigned
        '
        Me.dgvAssigned.AllowUserToAddRows = False
        Me.dgvAssigned.AllowUserToDeleteRows = False
        Me.dgvAssigned.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelect2, Me.colcno2, Me.colservicedate, Me.colengineer, Me.colcustname2, Me.colcomplaint2})
        Me.dgvAssigned.Location = New System.Drawing.Point(12, 366)
        Me.dgvAssigned.Name = "dgvAssigned"
        Me.dgvAssigned.RowHeadersVisible = False
        Me.dgvAssigned.Size = New System.Drawing.Size(860, 180)
        Me.dgvAssigned.TabIndex = 4
        '
        'colSelect2
        '
        Me.colSelect2.HeaderText = ""
        Me.colSelect2.Name = "colSelect2"
        Me.colSelect2.Width = 30
        '
        'colcno2
        '
        Me.colcno2.HeaderText = "Complaint No"
        Me.colcno2.Name = "colcno2"
        Me.colcno2.ReadOnly = True
        '
        'colservicedate
        '
        Me.colservicedate.HeaderText = "Assigned On"
        Me.colservicedate.Name = "colservicedate"
        Me.colservicedate.ReadOnly = True
        '
        'colengineer
        '
        Me.colengineer.HeaderText = "Engineer"
        Me.colengineer.Name = "colengineer"
        Me.colengineer.ReadOnly = True
        '
        'colcustname2
        '
        Me.colcustname2.HeaderText = "Customer"
        Me.colcustname2.Name = "colcustname2"
        Me.colcustname2.ReadOnly = True
        '
        'colcomplaint2
        '
        Me.colcomplaint2.HeaderText = "Complaint"
        Me.colcomplaint2.Name = "colcomplaint2"
        Me.colcomplaint2.ReadOnly = True
        Me.colcomplaint2.Width = 250
        '
        'btnUnassign
        '
        Me.btnUnassign.Location = New System.Drawing.Point(12, 552)
        Me.btnUnassign.Name = "btnUnassign"
        Me.btnUnassign.Size = New System.Drawing.Size(90, 28)
        Me.btnUnassign.TabIndex = 5
        Me.btnUnassign.Text = "&Unassign"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(686, 552)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 28)
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.Text = "Re&fresh"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(782, 552)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 28)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "&Close"
        '
        'engineerassignwork
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 592)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboEngineer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.dgvComplaints)
        Me.Controls.Add(Me.btnAssign)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dgvAssigned)
        Me.Controls.Add(Me.btnUnassign)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "engineerassignwork"
        Me.Text = "Assign Work"
        CType(Me.dgvComplaints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAssigned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboEngineer As System.Windows.Forms.ComboBox
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvComplaints As System.Windows.Forms.DataGridView
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colcno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcustname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmeslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcomplaint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvAssigned As System.Windows.Forms.DataGridView
    Friend WithEvents colSelect2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colcno2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colservicedate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colengineer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcustname2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcomplaint2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAssign As System.Windows.Forms.Button
    Friend WithEvents btnUnassign As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
