<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServiceModification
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtComplaintRegno = New System.Windows.Forms.TextBox()
        Me.dtppDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dgviewspare = New System.Windows.Forms.DataGridView()
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colserviceno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colsname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCust = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coladdress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colplace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colphone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cxolComapny = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComplaint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colamc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwithspare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwarantystatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcomplaintdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgviewspare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(366, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 18)
        Me.Label10.TabIndex = 182
        Me.Label10.Text = "Receipt No"
        '
        'txtComplaintRegno
        '
        Me.txtComplaintRegno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtComplaintRegno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtComplaintRegno.Location = New System.Drawing.Point(447, 4)
        Me.txtComplaintRegno.Name = "txtComplaintRegno"
        Me.txtComplaintRegno.ReadOnly = True
        Me.txtComplaintRegno.Size = New System.Drawing.Size(117, 26)
        Me.txtComplaintRegno.TabIndex = 181
        '
        'dtppDate
        '
        Me.dtppDate.Location = New System.Drawing.Point(658, 4)
        Me.dtppDate.Name = "dtppDate"
        Me.dtppDate.Size = New System.Drawing.Size(134, 26)
        Me.dtppDate.TabIndex = 180
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(568, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 18)
        Me.Label6.TabIndex = 179
        Me.Label6.Text = "Entry Date :"
        '
        'dgviewspare
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.dgviewspare.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgviewspare.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgviewspare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewspare.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.colserviceno, Me.colsname, Me.colCust, Me.coladdress, Me.colplace, Me.colphone, Me.cxolComapny, Me.colModel, Me.colslno, Me.colComplaint, Me.colcno, Me.colamc, Me.colwithspare, Me.colwarantystatus, Me.colcomplaintdate, Me.type})
        Me.dgviewspare.Location = New System.Drawing.Point(2, 32)
        Me.dgviewspare.Name = "dgviewspare"
        Me.dgviewspare.ReadOnly = True
        Me.dgviewspare.RowHeadersVisible = False
        Me.dgviewspare.Size = New System.Drawing.Size(988, 167)
        Me.dgviewspare.TabIndex = 178
        '
        'btnselect
        '
        Me.btnselect.DataPropertyName = "btnselect"
        Me.btnselect.HeaderText = ""
        Me.btnselect.Name = "btnselect"
        Me.btnselect.ReadOnly = True
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        Me.btnselect.Width = 60
        '
        'colserviceno
        '
        Me.colserviceno.HeaderText = "Service No"
        Me.colserviceno.Name = "colserviceno"
        Me.colserviceno.ReadOnly = True
        Me.colserviceno.Width = 50
        '
        'colsname
        '
        Me.colsname.HeaderText = "Engineer"
        Me.colsname.Name = "colsname"
        Me.colsname.ReadOnly = True
        '
        'colCust
        '
        Me.colCust.HeaderText = "Customer"
        Me.colCust.Name = "colCust"
        Me.colCust.ReadOnly = True
        Me.colCust.Width = 125
        '
        'coladdress
        '
        Me.coladdress.HeaderText = "Address"
        Me.coladdress.Name = "coladdress"
        Me.coladdress.ReadOnly = True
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
        'cxolComapny
        '
        Me.cxolComapny.HeaderText = "Make"
        Me.cxolComapny.Name = "cxolComapny"
        Me.cxolComapny.ReadOnly = True
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        '
        'colslno
        '
        Me.colslno.HeaderText = "MeSlno"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        '
        'colComplaint
        '
        Me.colComplaint.HeaderText = "Complaint"
        Me.colComplaint.Name = "colComplaint"
        Me.colComplaint.ReadOnly = True
        '
        'colcno
        '
        Me.colcno.HeaderText = "Cno"
        Me.colcno.Name = "colcno"
        Me.colcno.ReadOnly = True
        '
        'colamc
        '
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colamc.DefaultCellStyle = DataGridViewCellStyle2
        Me.colamc.HeaderText = "AmcDueDate"
        Me.colamc.Name = "colamc"
        Me.colamc.ReadOnly = True
        '
        'colwithspare
        '
        Me.colwithspare.HeaderText = "WithSpare"
        Me.colwithspare.Name = "colwithspare"
        Me.colwithspare.ReadOnly = True
        '
        'colwarantystatus
        '
        Me.colwarantystatus.HeaderText = "Warranty Status"
        Me.colwarantystatus.Name = "colwarantystatus"
        Me.colwarantystatus.ReadOnly = True
        '
        'colcomplaintdate
        '
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colcomplaintdate.DefaultCellStyle = DataGridViewCellStyle3
        Me.colcomplaintdate.HeaderText = "Complaintdate"
        Me.colcomplaintdate.Name = "colcomplaintdate"
        Me.colcomplaintdate.ReadOnly = True
        '
        'type
        '
        Me.type.HeaderText = "Type"
        Me.type.Name = "type"
        Me.type.ReadOnly = True
        '
        'ServiceModification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(996, 604)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtComplaintRegno)
        Me.Controls.Add(Me.dtppDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dgviewspare)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "ServiceModification"
        Me.Text = "ServiceModification"
        CType(Me.dgviewspare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtComplaintRegno As System.Windows.Forms.TextBox
    Friend WithEvents dtppDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dgviewspare As System.Windows.Forms.DataGridView
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colserviceno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCust As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coladdress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cxolComapny As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComplaint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colamc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwithspare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwarantystatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcomplaintdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents type As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
