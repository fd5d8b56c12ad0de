<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Stamping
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
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtsearchcompany = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtsearchmodel = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtsearchslno = New System.Windows.Forms.TextBox()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.colslno1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMeslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnstamp = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTotQty = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 17)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Unstamped Machines"
        Me.Label13.AutoSize = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(735, 60)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "Search"
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtsearchcompany)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtsearchmodel)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtsearchslno)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 17)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Make :"
        Me.Label14.AutoSize = True
        '
        'txtsearchcompany
        '
        Me.txtsearchcompany.Location = New System.Drawing.Point(70, 24)
        Me.txtsearchcompany.Name = "txtsearchcompany"
        Me.txtsearchcompany.Size = New System.Drawing.Size(150, 25)
        Me.txtsearchcompany.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(240, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 17)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Model :"
        Me.Label15.AutoSize = True
        '
        'txtsearchmodel
        '
        Me.txtsearchmodel.Location = New System.Drawing.Point(305, 24)
        Me.txtsearchmodel.Name = "txtsearchmodel"
        Me.txtsearchmodel.Size = New System.Drawing.Size(150, 25)
        Me.txtsearchmodel.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(475, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 17)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "MeSlno :"
        Me.Label16.AutoSize = True
        '
        'txtsearchslno
        '
        Me.txtsearchslno.Location = New System.Drawing.Point(545, 24)
        Me.txtsearchslno.Name = "txtsearchslno"
        Me.txtsearchslno.Size = New System.Drawing.Size(170, 25)
        Me.txtsearchslno.TabIndex = 7
        '
        'dgv1
        '
        Me.dgv1.BackgroundColor = System.Drawing.Color.White
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colslno1, Me.colCompany, Me.colModel, Me.colMeslno, Me.colMID, Me.btnstamp})
        Me.dgv1.Location = New System.Drawing.Point(12, 100)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(735, 400)
        Me.dgv1.TabIndex = 8
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.AllowUserToDeleteRows = False
        Me.dgv1.RowHeadersVisible = False
        '
        'colslno1
        '
        Me.colslno1.HeaderText = "SlNo"
        Me.colslno1.Name = "colslno1"
        Me.colslno1.Width = 50
        Me.colslno1.ReadOnly = True
        '
        'colCompany
        '
        Me.colCompany.HeaderText = "Make"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.Width = 170
        Me.colCompany.ReadOnly = True
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.Width = 170
        Me.colModel.ReadOnly = True
        '
        'colMeslno
        '
        Me.colMeslno.HeaderText = "MeSlNo"
        Me.colMeslno.Name = "colMeslno"
        Me.colMeslno.Width = 140
        Me.colMeslno.ReadOnly = True
        '
        'colMID
        '
        Me.colMID.HeaderText = "MachineID"
        Me.colMID.Name = "colMID"
        Me.colMID.Width = 100
        Me.colMID.ReadOnly = True
        '
        'btnstamp
        '
        Me.btnstamp.HeaderText = ""
        Me.btnstamp.Name = "btnstamp"
        Me.btnstamp.Width = 80
        Me.btnstamp.Text = "Stamp"
        Me.btnstamp.UseColumnTextForButtonValue = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 515)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Total Qty :"
        Me.Label1.AutoSize = True
        '
        'lblTotQty
        '
        Me.lblTotQty.Location = New System.Drawing.Point(100, 515)
        Me.lblTotQty.Name = "lblTotQty"
        Me.lblTotQty.Size = New System.Drawing.Size(10, 17)
        Me.lblTotQty.TabIndex = 10
        Me.lblTotQty.Text = "0"
        Me.lblTotQty.AutoSize = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(657, 510)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 30)
        Me.btnRefresh.TabIndex = 11
        Me.btnRefresh.Text = "Refresh"
        '
        'Stamping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lblTotQty)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label13)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Stamping"
        Me.Text = "Unstamped Stock"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtsearchcompany As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtsearchmodel As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtsearchslno As System.Windows.Forms.TextBox
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents colslno1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMeslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnstamp As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotQty As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
End Class
