<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserRights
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkMstAdd = New System.Windows.Forms.CheckBox()
        Me.chkMstMod = New System.Windows.Forms.CheckBox()
        Me.chkMstDel = New System.Windows.Forms.CheckBox()
        Me.chkAdmin = New System.Windows.Forms.CheckBox()
        Me.chkTrnAdd = New System.Windows.Forms.CheckBox()
        Me.chkTrnMod = New System.Windows.Forms.CheckBox()
        Me.chkTrnDel = New System.Windows.Forms.CheckBox()
        Me.chkShortcut = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.dgvUsers = New System.Windows.Forms.DataGridView()
        Me.colUserId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvMenus = New System.Windows.Forms.DataGridView()
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colMenuId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colForm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMenus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(7, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 24)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "User Rights"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Name :"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(150, 46)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(220, 26)
        Me.txtUserName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 19)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Password :"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(150, 81)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(220, 26)
        Me.txtPassword.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkMstAdd)
        Me.GroupBox1.Controls.Add(Me.chkMstMod)
        Me.GroupBox1.Controls.Add(Me.chkMstDel)
        Me.GroupBox1.Controls.Add(Me.chkAdmin)
        Me.GroupBox1.Controls.Add(Me.chkTrnAdd)
        Me.GroupBox1.Controls.Add(Me.chkTrnMod)
        Me.GroupBox1.Controls.Add(Me.chkTrnDel)
        Me.GroupBox1.Controls.Add(Me.chkShortcut)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 160)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rights"
        '
        'chkMstAdd
        '
        Me.chkMstAdd.AutoSize = True
        Me.chkMstAdd.Location = New System.Drawing.Point(10, 25)
        Me.chkMstAdd.Name = "chkMstAdd"
        Me.chkMstAdd.TabIndex = 0
        Me.chkMstAdd.Text = "Master Add"
        '
        'chkMstMod
        '
        Me.chkMstMod.AutoSize = True
        Me.chkMstMod.Location = New System.Drawing.Point(10, 55)
        Me.chkMstMod.Name = "chkMstMod"
        Me.chkMstMod.TabIndex = 1
        Me.chkMstMod.Text = "Master Modify"
        '
        'chkMstDel
        '
        Me.chkMstDel.AutoSize = True
        Me.chkMstDel.Location = New System.Drawing.Point(10, 85)
        Me.chkMstDel.Name = "chkMstDel"
        Me.chkMstDel.TabIndex = 2
        Me.chkMstDel.Text = "Master Delete"
        '
        'chkAdmin
        '
        Me.chkAdmin.AutoSize = True
        Me.chkAdmin.Location = New System.Drawing.Point(10, 115)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.TabIndex = 3
        Me.chkAdmin.Text = "Admin"
        '
        'chkTrnAdd
        '
        Me.chkTrnAdd.AutoSize = True
        Me.chkTrnAdd.Location = New System.Drawing.Point(175, 25)
        Me.chkTrnAdd.Name = "chkTrnAdd"
        Me.chkTrnAdd.TabIndex = 4
        Me.chkTrnAdd.Text = "Transaction Add"
        '
        'chkTrnMod
        '
        Me.chkTrnMod.AutoSize = True
        Me.chkTrnMod.Location = New System.Drawing.Point(175, 55)
        Me.chkTrnMod.Name = "chkTrnMod"
        Me.chkTrnMod.TabIndex = 5
        Me.chkTrnMod.Text = "Transaction Modify"
        '
        'chkTrnDel
        '
        Me.chkTrnDel.AutoSize = True
        Me.chkTrnDel.Location = New System.Drawing.Point(175, 85)
        Me.chkTrnDel.Name = "chkTrnDel"
        Me.chkTrnDel.TabIndex = 6
        Me.chkTrnDel.Text = "Transaction Delete"
        '
        'chkShortcut
        '
        Me.chkShortcut.AutoSize = True
        Me.chkShortcut.Location = New System.Drawing.Point(175, 115)
        Me.chkShortcut.Name = "chkShortcut"
        Me.chkShortcut.TabIndex = 7
        Me.chkShortcut.Text = "View Shortcuts"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(20, 290)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 32)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(130, 290)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(100, 32)
        Me.btnClear.TabIndex = 6
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'dgvUsers
        '
        Me.dgvUsers.AllowUserToAddRows = False
        Me.dgvUsers.AllowUserToDeleteRows = False
        Me.dgvUsers.BackgroundColor = System.Drawing.Color.White
        Me.dgvUsers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUserId, Me.colUserName})
        Me.dgvUsers.Location = New System.Drawing.Point(20, 335)
        Me.dgvUsers.Name = "dgvUsers"
        Me.dgvUsers.ReadOnly = True
        Me.dgvUsers.RowHeadersVisible = False
        Me.dgvUsers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUsers.Size = New System.Drawing.Size(350, 215)
        Me.dgvUsers.TabIndex = 7
        '
        'colUserId
        '
        Me.colUserId.HeaderText = "ID"
        Me.colUserId.Name = "colUserId"
        Me.colUserId.Width = 60
        '
        'colUserName
        '
        Me.colUserName.HeaderText = "User Name"
        Me.colUserName.Name = "colUserName"
        Me.colUserName.Width = 260
        '
        'dgvMenus
        '
        Me.dgvMenus.AllowUserToAddRows = False
        Me.dgvMenus.AllowUserToDeleteRows = False
        Me.dgvMenus.BackgroundColor = System.Drawing.Color.White
        Me.dgvMenus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelect, Me.colMenuId, Me.colDescription, Me.colForm})
        Me.dgvMenus.Location = New System.Drawing.Point(390, 46)
        Me.dgvMenus.Name = "dgvMenus"
        Me.dgvMenus.RowHeadersVisible = False
        Me.dgvMenus.Size = New System.Drawing.Size(420, 504)
        Me.dgvMenus.TabIndex = 8
        '
        'colSelect
        '
        Me.colSelect.HeaderText = ""
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Width = 40
        '
        'colMenuId
        '
        Me.colMenuId.HeaderText = "Menu Id"
        Me.colMenuId.Name = "colMenuId"
        Me.colMenuId.ReadOnly = True
        Me.colMenuId.Visible = False
        '
        'colDescription
        '
        Me.colDescription.HeaderText = "Menu"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        Me.colDescription.Width = 250
        '
        'colForm
        '
        Me.colForm.HeaderText = "Module"
        Me.colForm.Name = "colForm"
        Me.colForm.ReadOnly = True
        Me.colForm.Width = 110
        '
        'UserRights
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(830, 565)
        Me.Controls.Add(Me.dgvMenus)
        Me.Controls.Add(Me.dgvUsers)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "UserRights"
        Me.Text = "User Rights"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMenus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMstAdd As System.Windows.Forms.CheckBox
    Friend WithEvents chkMstMod As System.Windows.Forms.CheckBox
    Friend WithEvents chkMstDel As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrnAdd As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrnMod As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrnDel As System.Windows.Forms.CheckBox
    Friend WithEvents chkShortcut As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents dgvUsers As System.Windows.Forms.DataGridView
    Friend WithEvents colUserId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvMenus As System.Windows.Forms.DataGridView
    Friend WithEvents colSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colMenuId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colForm As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
