<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chequedetails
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coldate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colbranch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colaccno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coldealer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colpass = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colcancel = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label7.Size = New System.Drawing.Size(150, 24)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "Cheque Details"
        Me.Label7.Name = "Label7"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(282, 46)
        Me.Label1.Size = New System.Drawing.Size(55, 19)
        Me.Label1.Text = "From :"
        Me.Label1.Name = "Label1"
        '
        'dtp1
        '
        Me.dtp1.Location = New System.Drawing.Point(337, 43)
        Me.dtp1.Size = New System.Drawing.Size(127, 26)
        Me.dtp1.TabIndex = 58
        Me.dtp1.Name = "dtp1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(469, 46)
        Me.Label2.Size = New System.Drawing.Size(34, 19)
        Me.Label2.Text = "To :"
        Me.Label2.Name = "Label2"
        '
        'dtp2
        '
        Me.dtp2.Location = New System.Drawing.Point(505, 43)
        Me.dtp2.Size = New System.Drawing.Size(127, 26)
        Me.dtp2.TabIndex = 59
        Me.dtp2.Name = "dtp2"
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(643, 7)
        Me.txtfyear.Size = New System.Drawing.Size(217, 26)
        Me.txtfyear.TabIndex = 195
        Me.txtfyear.Name = "txtfyear"
        '
        'lblstatus
        '
        Me.lblstatus.AutoSize = True
        Me.lblstatus.Location = New System.Drawing.Point(880, 10)
        Me.lblstatus.Size = New System.Drawing.Size(0, 19)
        Me.lblstatus.Visible = False
        Me.lblstatus.Name = "lblstatus"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colslno, Me.colid, Me.colcno, Me.coldate, Me.colbank, Me.colbranch, Me.colaccno, Me.coldealer, Me.colamt, Me.colpass, Me.colcancel})
        Me.dgv.Location = New System.Drawing.Point(12, 76)
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(1000, 430)
        Me.dgv.TabIndex = 55
        Me.dgv.Name = "dgv"
        '
        'colslno
        '
        Me.colslno.HeaderText = "Slno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Visible = False
        '
        'colid
        '
        Me.colid.HeaderText = "Id"
        Me.colid.Name = "colid"
        Me.colid.ReadOnly = True
        Me.colid.Visible = False
        '
        'colcno
        '
        Me.colcno.HeaderText = "Cheque No."
        Me.colcno.Name = "colcno"
        Me.colcno.ReadOnly = True
        Me.colcno.Width = 120
        '
        'coldate
        '
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.coldate.DefaultCellStyle = DataGridViewCellStyle1
        Me.coldate.HeaderText = "Date"
        Me.coldate.Name = "coldate"
        Me.coldate.ReadOnly = True
        Me.coldate.Width = 110
        '
        'colbank
        '
        Me.colbank.HeaderText = "Bank"
        Me.colbank.Name = "colbank"
        Me.colbank.ReadOnly = True
        Me.colbank.Width = 150
        '
        'colbranch
        '
        Me.colbranch.HeaderText = "Branch"
        Me.colbranch.Name = "colbranch"
        Me.colbranch.ReadOnly = True
        Me.colbranch.Width = 120
        '
        'colaccno
        '
        Me.colaccno.HeaderText = "Account No"
        Me.colaccno.Name = "colaccno"
        Me.colaccno.ReadOnly = True
        Me.colaccno.Width = 130
        '
        'coldealer
        '
        Me.coldealer.HeaderText = "Dealer"
        Me.coldealer.Name = "coldealer"
        Me.coldealer.ReadOnly = True
        Me.coldealer.Width = 180
        '
        'colamt
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colamt.DefaultCellStyle = DataGridViewCellStyle2
        Me.colamt.HeaderText = "Amount"
        Me.colamt.Name = "colamt"
        Me.colamt.ReadOnly = True
        Me.colamt.Width = 100
        '
        'colpass
        '
        Me.colpass.HeaderText = "Pass"
        Me.colpass.Name = "colpass"
        Me.colpass.Text = "Pass"
        Me.colpass.UseColumnTextForButtonValue = True
        Me.colpass.Width = 70
        '
        'colcancel
        '
        Me.colcancel.HeaderText = "Cancel"
        Me.colcancel.Name = "colcancel"
        Me.colcancel.Text = "Cancel"
        Me.colcancel.UseColumnTextForButtonValue = True
        Me.colcancel.Width = 70
        '
        'chequedetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(1020, 520)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.dtp2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtp1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "chequedetails"
        Me.Text = "Cheque Details"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colbranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colaccno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldealer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colpass As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colcancel As System.Windows.Forms.DataGridViewButtonColumn
End Class
