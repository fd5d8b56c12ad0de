<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class machineStockTransfer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(machineStockTransfer))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblId = New System.Windows.Forms.Label()
        Me.gbxSearch = New System.Windows.Forms.GroupBox()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.txtPurpose = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSPrice = New System.Windows.Forms.TextBox()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.txtPPrice = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnEnter = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colbtnRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colItemSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMake = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMeSlno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coltaxamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbomodel = New System.Windows.Forms.ComboBox()
        Me.cbocompany = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSlno = New System.Windows.Forms.ComboBox()
        Me.dtpstockdate = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnmodify = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.gbxSearch.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Id:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Purpose"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Name"
        '
        'lblId
        '
        Me.lblId.AutoSize = True
        Me.lblId.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId.Location = New System.Drawing.Point(26, 5)
        Me.lblId.Name = "lblId"
        Me.lblId.Size = New System.Drawing.Size(22, 18)
        Me.lblId.TabIndex = 3
        Me.lblId.Text = "Id"
        '
        'gbxSearch
        '
        Me.gbxSearch.Controls.Add(Me.btnsearch)
        Me.gbxSearch.Controls.Add(Me.txtsearch)
        Me.gbxSearch.Location = New System.Drawing.Point(664, 3)
        Me.gbxSearch.Name = "gbxSearch"
        Me.gbxSearch.Size = New System.Drawing.Size(216, 79)
        Me.gbxSearch.TabIndex = 9
        Me.gbxSearch.TabStop = False
        Me.gbxSearch.Text = "Search"
        '
        'btnsearch
        '
        Me.btnsearch.BackgroundImage = CType(resources.GetObject("btnsearch.BackgroundImage"), System.Drawing.Image)
        Me.btnsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsearch.Location = New System.Drawing.Point(127, 37)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(65, 25)
        Me.btnsearch.TabIndex = 1
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'txtsearch
        '
        Me.txtsearch.Location = New System.Drawing.Point(21, 35)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(100, 26)
        Me.txtsearch.TabIndex = 0
        '
        'txtPurpose
        '
        Me.txtPurpose.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPurpose.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPurpose.Location = New System.Drawing.Point(63, 37)
        Me.txtPurpose.Name = "txtPurpose"
        Me.txtPurpose.Size = New System.Drawing.Size(251, 26)
        Me.txtPurpose.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(63, 67)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(251, 26)
        Me.txtName.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(69, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 18)
        Me.Label9.TabIndex = 138
        Me.Label9.Text = "Sl No :"
        '
        'txtSPrice
        '
        Me.txtSPrice.Location = New System.Drawing.Point(488, 77)
        Me.txtSPrice.Name = "txtSPrice"
        Me.txtSPrice.Size = New System.Drawing.Size(130, 26)
        Me.txtSPrice.TabIndex = 5
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(488, 47)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(130, 26)
        Me.txtTax.TabIndex = 4
        '
        'txtPPrice
        '
        Me.txtPPrice.Location = New System.Drawing.Point(488, 17)
        Me.txtPPrice.Name = "txtPPrice"
        Me.txtPPrice.Size = New System.Drawing.Size(130, 26)
        Me.txtPPrice.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(406, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 18)
        Me.Label8.TabIndex = 137
        Me.Label8.Text = "Sale Tax% :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(392, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 18)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Selling Price :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(375, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 18)
        Me.Label6.TabIndex = 135
        Me.Label6.Text = "Purchase Price :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(6, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Machine Model :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(70, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 18)
        Me.Label11.TabIndex = 132
        Me.Label11.Text = "Make:"
        '
        'btnEnter
        '
        Me.btnEnter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnEnter.Location = New System.Drawing.Point(640, 81)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.Size = New System.Drawing.Size(98, 24)
        Me.btnEnter.TabIndex = 6
        Me.btnEnter.Text = "Add Machine"
        Me.btnEnter.UseVisualStyleBackColor = True
        '
        'dgv
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Silver
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colbtnRemove, Me.colItemSlno, Me.colMake, Me.colModel, Me.colMeSlno, Me.colPrice, Me.coltaxamt, Me.colSprice, Me.colStax})
        Me.dgv.Location = New System.Drawing.Point(2, 214)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(885, 271)
        Me.dgv.TabIndex = 5
        '
        'colbtnRemove
        '
        Me.colbtnRemove.DataPropertyName = "btnRemove"
        Me.colbtnRemove.FillWeight = 0.275598!
        Me.colbtnRemove.HeaderText = ""
        Me.colbtnRemove.Name = "colbtnRemove"
        Me.colbtnRemove.ReadOnly = True
        Me.colbtnRemove.Text = "Remove"
        Me.colbtnRemove.UseColumnTextForButtonValue = True
        Me.colbtnRemove.Width = 80
        '
        'colItemSlno
        '
        Me.colItemSlno.DataPropertyName = "colSlno"
        Me.colItemSlno.FillWeight = 0.06717703!
        Me.colItemSlno.HeaderText = "Slno"
        Me.colItemSlno.Name = "colItemSlno"
        Me.colItemSlno.ReadOnly = True
        Me.colItemSlno.Width = 50
        '
        'colMake
        '
        Me.colMake.FillWeight = 3.403923!
        Me.colMake.HeaderText = "Make"
        Me.colMake.Name = "colMake"
        Me.colMake.ReadOnly = True
        Me.colMake.Width = 200
        '
        'colModel
        '
        Me.colModel.FillWeight = 21.97848!
        Me.colModel.HeaderText = "Model"
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        Me.colModel.Width = 200
        '
        'colMeSlno
        '
        Me.colMeSlno.FillWeight = 143.9514!
        Me.colMeSlno.HeaderText = "MeSlNo"
        Me.colMeSlno.Name = "colMeSlno"
        Me.colMeSlno.ReadOnly = True
        Me.colMeSlno.Width = 200
        '
        'colPrice
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colPrice.DefaultCellStyle = DataGridViewCellStyle1
        Me.colPrice.FillWeight = 174.9935!
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.ReadOnly = True
        Me.colPrice.Width = 120
        '
        'coltaxamt
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.coltaxamt.DefaultCellStyle = DataGridViewCellStyle2
        Me.coltaxamt.FillWeight = 355.33!
        Me.coltaxamt.HeaderText = "TaxAmount"
        Me.coltaxamt.Name = "coltaxamt"
        Me.coltaxamt.ReadOnly = True
        Me.coltaxamt.Visible = False
        Me.coltaxamt.Width = 120
        '
        'colSprice
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colSprice.DefaultCellStyle = DataGridViewCellStyle3
        Me.colSprice.HeaderText = "Selling price"
        Me.colSprice.Name = "colSprice"
        Me.colSprice.ReadOnly = True
        '
        'colStax
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colStax.DefaultCellStyle = DataGridViewCellStyle4
        Me.colStax.HeaderText = "Sales Tax"
        Me.colStax.Name = "colStax"
        Me.colStax.ReadOnly = True
        '
        'cbomodel
        '
        Me.cbomodel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbomodel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbomodel.FormattingEnabled = True
        Me.cbomodel.Location = New System.Drawing.Point(116, 46)
        Me.cbomodel.Name = "cbomodel"
        Me.cbomodel.Size = New System.Drawing.Size(215, 26)
        Me.cbomodel.TabIndex = 1
        '
        'cbocompany
        '
        Me.cbocompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbocompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbocompany.FormattingEnabled = True
        Me.cbocompany.Location = New System.Drawing.Point(116, 18)
        Me.cbocompany.Name = "cbocompany"
        Me.cbocompany.Size = New System.Drawing.Size(215, 26)
        Me.cbocompany.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSlno)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cbomodel)
        Me.GroupBox1.Controls.Add(Me.txtPPrice)
        Me.GroupBox1.Controls.Add(Me.cbocompany)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtTax)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.btnEnter)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtSPrice)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(885, 120)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'txtSlno
        '
        Me.txtSlno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSlno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtSlno.FormattingEnabled = True
        Me.txtSlno.Location = New System.Drawing.Point(116, 78)
        Me.txtSlno.Name = "txtSlno"
        Me.txtSlno.Size = New System.Drawing.Size(215, 26)
        Me.txtSlno.TabIndex = 139
        '
        'dtpstockdate
        '
        Me.dtpstockdate.Location = New System.Drawing.Point(425, 46)
        Me.dtpstockdate.Name = "dtpstockdate"
        Me.dtpstockdate.Size = New System.Drawing.Size(116, 26)
        Me.dtpstockdate.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(382, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 18)
        Me.Label13.TabIndex = 153
        Me.Label13.Text = "Date"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(104, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 18)
        Me.Label5.TabIndex = 154
        Me.Label5.Text = "Type"
        '
        'cboType
        '
        Me.cboType.Enabled = False
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"Stock_Transfer", "Stock_Return"})
        Me.cboType.Location = New System.Drawing.Point(143, 5)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(171, 26)
        Me.cboType.TabIndex = 0
        '
        'btnSubmit
        '
        Me.btnSubmit.BackgroundImage = CType(resources.GetObject("btnSubmit.BackgroundImage"), System.Drawing.Image)
        Me.btnSubmit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSubmit.Location = New System.Drawing.Point(599, 491)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(90, 26)
        Me.btnSubmit.TabIndex = 6
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnmodify
        '
        Me.btnmodify.BackgroundImage = CType(resources.GetObject("btnmodify.BackgroundImage"), System.Drawing.Image)
        Me.btnmodify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodify.Location = New System.Drawing.Point(774, 489)
        Me.btnmodify.Name = "btnmodify"
        Me.btnmodify.Size = New System.Drawing.Size(66, 26)
        Me.btnmodify.TabIndex = 8
        Me.btnmodify.Text = "Modify"
        Me.btnmodify.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.BackgroundImage = CType(resources.GetObject("btnRefresh.BackgroundImage"), System.Drawing.Image)
        Me.btnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefresh.Location = New System.Drawing.Point(695, 489)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(73, 26)
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'machineStockTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(893, 519)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.dtpstockdate)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnmodify)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtPurpose)
        Me.Controls.Add(Me.gbxSearch)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "machineStockTransfer"
        Me.Text = "CreditNote"
        Me.gbxSearch.ResumeLayout(False)
        Me.gbxSearch.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents gbxSearch As System.Windows.Forms.GroupBox
    Friend WithEvents txtPurpose As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSPrice As System.Windows.Forms.TextBox
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents txtPPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnEnter As System.Windows.Forms.Button
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnmodify As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents cbomodel As System.Windows.Forms.ComboBox
    Friend WithEvents cbocompany As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpstockdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents colbtnRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colItemSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMake As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMeSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coltaxamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtSlno As System.Windows.Forms.ComboBox
End Class
