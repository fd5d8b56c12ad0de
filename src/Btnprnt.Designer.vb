<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Btnprnt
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colpno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coldealer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colrdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.cb1 = New System.Windows.Forms.CheckBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.txtfyear = New System.Windows.Forms.TextBox()
        Me.Btnprnt1 = New System.Windows.Forms.Button()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(199, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "To :"
        '
        'dtp1
        '
        Me.dtp1.Location = New System.Drawing.Point(67, 37)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(127, 27)
        Me.dtp1.TabIndex = 2
        '
        'dtp2
        '
        Me.dtp2.Location = New System.Drawing.Point(235, 39)
        Me.dtp2.Name = "dtp2"
        Me.dtp2.Size = New System.Drawing.Size(127, 27)
        Me.dtp2.TabIndex = 3
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colpno, Me.coldealer, Me.colrdate, Me.btnselect})
        Me.dgv.Location = New System.Drawing.Point(1, 68)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(652, 536)
        Me.dgv.TabIndex = 4
        '
        'colpno
        '
        Me.colpno.HeaderText = "Purchase No."
        Me.colpno.Name = "colpno"
        Me.colpno.ReadOnly = True
        '
        'coldealer
        '
        Me.coldealer.HeaderText = "Dealer"
        Me.coldealer.Name = "coldealer"
        Me.coldealer.ReadOnly = True
        Me.coldealer.Width = 300
        '
        'colrdate
        '
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colrdate.DefaultCellStyle = DataGridViewCellStyle1
        Me.colrdate.HeaderText = "Return Date"
        Me.colrdate.Name = "colrdate"
        Me.colrdate.ReadOnly = True
        Me.colrdate.Width = 150
        '
        'btnselect
        '
        Me.btnselect.HeaderText = ""
        Me.btnselect.Name = "btnselect"
        Me.btnselect.ReadOnly = True
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        '
        'cb1
        '
        Me.cb1.AutoSize = True
        Me.cb1.Location = New System.Drawing.Point(371, 43)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(15, 14)
        Me.cb1.TabIndex = 5
        Me.cb1.UseVisualStyleBackColor = True
        Me.cb1.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Purchase No."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Dealer"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn3.HeaderText = "Return Date"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(5, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(194, 25)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Purchase Return List"
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(408, 37)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(84, 26)
        Me.btnsearch.TabIndex = 48
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'txtfyear
        '
        Me.txtfyear.Enabled = False
        Me.txtfyear.Location = New System.Drawing.Point(235, 7)
        Me.txtfyear.Name = "txtfyear"
        Me.txtfyear.Size = New System.Drawing.Size(257, 27)
        Me.txtfyear.TabIndex = 195
        '
        'Btnprnt1
        '
        Me.Btnprnt1.Location = New System.Drawing.Point(498, 36)
        Me.Btnprnt1.Name = "Btnprnt1"
        Me.Btnprnt1.Size = New System.Drawing.Size(75, 27)
        Me.Btnprnt1.TabIndex = 196
        Me.Btnprnt1.Text = "Print"
        Me.Btnprnt1.UseVisualStyleBackColor = True
        '
        'Btnprnt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(654, 605)
        Me.Controls.Add(Me.Btnprnt1)
        Me.Controls.Add(Me.txtfyear)
        Me.Controls.Add(Me.btnsearch)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cb1)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.dtp2)
        Me.Controls.Add(Me.dtp1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Btnprnt"
        Me.Text = "::::  ::: Purchase Return List :::  ::::"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cb1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents colpno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coldealer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colrdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents txtfyear As System.Windows.Forms.TextBox
    Friend WithEvents Btnprnt1 As System.Windows.Forms.Button
End Class
