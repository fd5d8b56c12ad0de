<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StockReport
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StockReport))
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.colManufacturar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSlno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOldSlNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRefNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPurchModel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnstamp = New System.Windows.Forms.DataGridViewButtonColumn
        Me.cboCompany = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboModel = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNo = New System.Windows.Forms.Label
        Me.lblCompanyNo = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.lblStockValue = New DevComponents.DotNetBar.LabelX
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboStocktype = New System.Windows.Forms.ComboBox
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnEdit = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblhelp = New System.Windows.Forms.Label
        Me.Btnprnt = New System.Windows.Forms.Button
        Me.chkbyPurchase = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.chkmslno = New DevComponents.DotNetBar.Controls.CheckBoxX
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv1
        '
        Me.dgv1.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.dgv1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colManufacturar, Me.col, Me.colSlno, Me.colVal, Me.colOldSlNo, Me.colID, Me.colMID, Me.colRefNo, Me.colPurchModel, Me.btnstamp})
        Me.dgv1.Location = New System.Drawing.Point(-30, 53)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(964, 486)
        Me.dgv1.TabIndex = 15
        '
        'colManufacturar
        '
        Me.colManufacturar.FillWeight = 44.67005!
        Me.colManufacturar.HeaderText = "Make"
        Me.colManufacturar.Name = "colManufacturar"
        Me.colManufacturar.ReadOnly = True
        Me.colManufacturar.Width = 115
        '
        'col
        '
        Me.col.FillWeight = 44.67005!
        Me.col.HeaderText = "Model"
        Me.col.Name = "col"
        Me.col.ReadOnly = True
        Me.col.Width = 115
        '
        'colSlno
        '
        Me.colSlno.FillWeight = 44.67005!
        Me.colSlno.HeaderText = "SL No"
        Me.colSlno.Name = "colSlno"
        Me.colSlno.ReadOnly = True
        Me.colSlno.Width = 115
        '
        'colVal
        '
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colVal.DefaultCellStyle = DataGridViewCellStyle4
        Me.colVal.FillWeight = 44.67005!
        Me.colVal.HeaderText = "Value"
        Me.colVal.Name = "colVal"
        Me.colVal.ReadOnly = True
        Me.colVal.Width = 115
        '
        'colOldSlNo
        '
        Me.colOldSlNo.FillWeight = 44.67005!
        Me.colOldSlNo.HeaderText = "OldSlNo"
        Me.colOldSlNo.Name = "colOldSlNo"
        Me.colOldSlNo.ReadOnly = True
        Me.colOldSlNo.Width = 115
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        '
        'colMID
        '
        Me.colMID.FillWeight = 44.67005!
        Me.colMID.HeaderText = "MachineID"
        Me.colMID.Name = "colMID"
        Me.colMID.ReadOnly = True
        Me.colMID.Width = 115
        '
        'colRefNo
        '
        Me.colRefNo.FillWeight = 44.67005!
        Me.colRefNo.HeaderText = "RefNo"
        Me.colRefNo.Name = "colRefNo"
        Me.colRefNo.ReadOnly = True
        Me.colRefNo.Width = 115
        '
        'colPurchModel
        '
        Me.colPurchModel.FillWeight = 487.3096!
        Me.colPurchModel.HeaderText = "Purchased Model"
        Me.colPurchModel.Name = "colPurchModel"
        Me.colPurchModel.ReadOnly = True
        Me.colPurchModel.Width = 116
        '
        'btnstamp
        '
        Me.btnstamp.HeaderText = ""
        Me.btnstamp.Name = "btnstamp"
        Me.btnstamp.Text = "Stamp"
        '
        'cboCompany
        '
        Me.cboCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCompany.FormattingEnabled = True
        Me.cboCompany.Items.AddRange(New Object() {"All"})
        Me.cboCompany.Location = New System.Drawing.Point(52, 550)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(108, 25)
        Me.cboCompany.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(-3, 552)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 17)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Select :"
        '
        'cboModel
        '
        Me.cboModel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboModel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboModel.FormattingEnabled = True
        Me.cboModel.Location = New System.Drawing.Point(378, 554)
        Me.cboModel.Name = "cboModel"
        Me.cboModel.Size = New System.Drawing.Size(99, 25)
        Me.cboModel.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(318, 558)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 17)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Model :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(487, 557)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 17)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "No. of machines :"
        '
        'lblNo
        '
        Me.lblNo.AutoSize = True
        Me.lblNo.BackColor = System.Drawing.Color.Transparent
        Me.lblNo.Location = New System.Drawing.Point(596, 558)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(26, 17)
        Me.lblNo.TabIndex = 21
        Me.lblNo.Text = "No"
        '
        'lblCompanyNo
        '
        Me.lblCompanyNo.AutoSize = True
        Me.lblCompanyNo.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyNo.Location = New System.Drawing.Point(286, 554)
        Me.lblCompanyNo.Name = "lblCompanyNo"
        Me.lblCompanyNo.Size = New System.Drawing.Size(26, 17)
        Me.lblCompanyNo.TabIndex = 23
        Me.lblCompanyNo.Text = "No"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(166, 554)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 17)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "No. of machines :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(6, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(202, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Machine Stock Report"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Manufacturar"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 278
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Manufacturar"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 167
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 166
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "SL No"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 167
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Price"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 167
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(628, 550)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 26)
        Me.btnSearch.TabIndex = 24
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.BackColor = System.Drawing.SystemColors.Control
        Me.btnLoad.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoad.ForeColor = System.Drawing.Color.Black
        Me.btnLoad.Location = New System.Drawing.Point(780, 23)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(74, 29)
        Me.btnLoad.TabIndex = 25
        Me.btnLoad.Text = "Load All"
        Me.btnLoad.UseVisualStyleBackColor = False
        '
        'LabelX1
        '
        Me.LabelX1.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(529, 23)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(94, 23)
        Me.LabelX1.TabIndex = 26
        Me.LabelX1.Text = "Stock Value:"
        '
        'lblStockValue
        '
        Me.lblStockValue.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStockValue.Location = New System.Drawing.Point(628, 23)
        Me.lblStockValue.Name = "lblStockValue"
        Me.lblStockValue.Size = New System.Drawing.Size(94, 23)
        Me.lblStockValue.TabIndex = 27
        Me.lblStockValue.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(273, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 17)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Stock Type"
        '
        'cboStocktype
        '
        Me.cboStocktype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStocktype.FormattingEnabled = True
        Me.cboStocktype.Items.AddRange(New Object() {"ALL", "Opening_Stock", "Purchased_Stock", "Manufactured_Stock"})
        Me.cboStocktype.Location = New System.Drawing.Point(357, 23)
        Me.cboStocktype.Name = "cboStocktype"
        Me.cboStocktype.Size = New System.Drawing.Size(162, 25)
        Me.cboStocktype.TabIndex = 29
        '
        'BtnPrint
        '
        Me.BtnPrint.Location = New System.Drawing.Point(698, 550)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(71, 26)
        Me.BtnPrint.TabIndex = 30
        Me.BtnPrint.Text = "Export to Excel"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(770, 550)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(71, 26)
        Me.BtnEdit.TabIndex = 31
        Me.BtnEdit.Text = "&Edit"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(211, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 17)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "SELECT"
        '
        'lblhelp
        '
        Me.lblhelp.AutoSize = True
        Me.lblhelp.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhelp.ForeColor = System.Drawing.Color.Red
        Me.lblhelp.Location = New System.Drawing.Point(526, 4)
        Me.lblhelp.Name = "lblhelp"
        Me.lblhelp.Size = New System.Drawing.Size(406, 14)
        Me.lblhelp.TabIndex = 33
        Me.lblhelp.Text = "* Click Edit to alter the SL NO of Purchased/Opening/Manufactered Stock"
        Me.lblhelp.Visible = False
        '
        'Btnprnt
        '
        Me.Btnprnt.Location = New System.Drawing.Point(860, 23)
        Me.Btnprnt.Name = "Btnprnt"
        Me.Btnprnt.Size = New System.Drawing.Size(60, 28)
        Me.Btnprnt.TabIndex = 34
        Me.Btnprnt.Text = "Print"
        Me.Btnprnt.UseVisualStyleBackColor = True
        '
        'chkbyPurchase
        '
        Me.chkbyPurchase.Location = New System.Drawing.Point(378, 584)
        Me.chkbyPurchase.Name = "chkbyPurchase"
        Me.chkbyPurchase.Size = New System.Drawing.Size(101, 16)
        Me.chkbyPurchase.TabIndex = 35
        Me.chkbyPurchase.Tag = ""
        Me.chkbyPurchase.Text = "ByPurchase"
        Me.chkbyPurchase.Visible = False
        '
        'chkmslno
        '
        Me.chkmslno.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkmslno.Location = New System.Drawing.Point(271, -6)
        Me.chkmslno.Name = "chkmslno"
        Me.chkmslno.Size = New System.Drawing.Size(149, 30)
        Me.chkmslno.TabIndex = 36
        Me.chkmslno.Tag = ""
        '
        'StockReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(936, 603)
        Me.Controls.Add(Me.chkmslno)
        Me.Controls.Add(Me.chkbyPurchase)
        Me.Controls.Add(Me.Btnprnt)
        Me.Controls.Add(Me.lblhelp)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.cboStocktype)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblStockValue)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblCompanyNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboModel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgv1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "StockReport"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboModel As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents lblCompanyNo As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblStockValue As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboStocktype As System.Windows.Forms.ComboBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblhelp As System.Windows.Forms.Label
    Friend WithEvents Btnprnt As System.Windows.Forms.Button
    Friend WithEvents chkbyPurchase As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkmslno As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents colManufacturar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSlno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOldSlNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRefNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPurchModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnstamp As System.Windows.Forms.DataGridViewButtonColumn
End Class
