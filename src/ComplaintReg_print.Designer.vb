<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComplaintReg_print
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboengineer = New System.Windows.Forms.ComboBox()
        Me.bntSearch = New System.Windows.Forms.Button()
        Me.dgviewdetails = New System.Windows.Forms.DataGridView()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coaddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colplace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cplphone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coplMeSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcomplaint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgviewdetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboengineer)
        Me.GroupBox2.Controls.Add(Me.bntSearch)
        Me.GroupBox2.Location = New System.Drawing.Point(1, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(321, 52)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search By Engineer"
        '
        'cboengineer
        '
        Me.cboengineer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboengineer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboengineer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboengineer.FormattingEnabled = True
        Me.cboengineer.Location = New System.Drawing.Point(6, 21)
        Me.cboengineer.Name = "cboengineer"
        Me.cboengineer.Size = New System.Drawing.Size(204, 28)
        Me.cboengineer.TabIndex = 18
        '
        'bntSearch
        '
        Me.bntSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bntSearch.Location = New System.Drawing.Point(216, 21)
        Me.bntSearch.Name = "bntSearch"
        Me.bntSearch.Size = New System.Drawing.Size(99, 26)
        Me.bntSearch.TabIndex = 17
        Me.bntSearch.Text = "Search"
        Me.bntSearch.UseVisualStyleBackColor = True
        '
        'dgviewdetails
        '
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Silver
        Me.dgviewdetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgviewdetails.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgviewdetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgviewdetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colslno, Me.col, Me.coaddress, Me.colplace, Me.cplphone, Me.colcompany, Me.colModel, Me.coplMeSlno, Me.colcomplaint})
        Me.dgviewdetails.Location = New System.Drawing.Point(2, 54)
        Me.dgviewdetails.Name = "dgviewdetails"
        Me.dgviewdetails.ReadOnly = True
        Me.dgviewdetails.RowHeadersVisible = False
        Me.dgviewdetails.Size = New System.Drawing.Size(937, 491)
        Me.dgviewdetails.TabIndex = 17
        '
        'btnprint
        '
        Me.btnprint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnprint.Location = New System.Drawing.Point(322, 21)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(80, 26)
        Me.btnprint.TabIndex = 18
        Me.btnprint.Text = "Print"
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'colslno
        '
        Me.colslno.HeaderText = "CmpNo."
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 80
        '
        'col
        '
        Me.col.HeaderText = "Customer"
        Me.col.Name = "col"
        Me.col.ReadOnly = True
        Me.col.Width = 125
        '
        'coaddress
        '
        Me.coaddress.HeaderText = "Address"
        Me.coaddress.Name = "coaddress"
        Me.coaddress.ReadOnly = True
        Me.coaddress.Width = 125
        '
        'colplace
        '
        Me.colplace.HeaderText = "Place"
        Me.colplace.Name = "colplace"
        Me.colplace.ReadOnly = True
        '
        'cplphone
        '
        Me.cplphone.HeaderText = "Phone"
        Me.cplphone.Name = "cplphone"
        Me.cplphone.ReadOnly = True
        Me.cplphone.Width = 125
        '
        'colcompany
        '
        Me.colcompany.HeaderText = "Make"
        Me.colcompany.Name = "colcompany"
        Me.colcompany.ReadOnly = True
        Me.colcompany.Width = 125
        '
        'colModel
        '
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        Me.colModel.Width = 125
        '
        'coplMeSlno
        '
        Me.coplMeSlno.HeaderText = "MeSlno"
        Me.coplMeSlno.Name = "coplMeSlno"
        Me.coplMeSlno.ReadOnly = True
        Me.coplMeSlno.Width = 125
        '
        'colcomplaint
        '
        Me.colcomplaint.HeaderText = "Complaint"
        Me.colcomplaint.Name = "colcomplaint"
        Me.colcomplaint.ReadOnly = True
        '
        'ComplaintReg_print
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 549)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.dgviewdetails)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ComplaintReg_print"
        Me.Text = "ComplaintReg_print"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgviewdetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboengineer As System.Windows.Forms.ComboBox
    Friend WithEvents bntSearch As System.Windows.Forms.Button
    Friend WithEvents dgviewdetails As System.Windows.Forms.DataGridView
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coaddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cplphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coplMeSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcomplaint As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
