<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManufacturingMaster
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
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.dgvItems = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtproductcode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbomake = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbomodel = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtcapacity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboCategory = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboSubCategory = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboItem = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtitemcode = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.btnAddItem = New System.Windows.Forms.Button()
        Me.bntAdd = New System.Windows.Forms.Button()
        Me.bntModify = New System.Windows.Forms.Button()
        Me.bntDelete = New System.Windows.Forms.Button()
        Me.bntclear = New System.Windows.Forms.Button()
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItemcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colproductcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmachinecode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmake = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colcapacity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Product Code"
        '
        'txtproductcode
        '
        Me.txtproductcode.Location = New System.Drawing.Point(135, 15)
        Me.txtproductcode.Name = "txtproductcode"
        Me.txtproductcode.Size = New System.Drawing.Size(180, 25)
        Me.txtproductcode.TabIndex = 2
        Me.txtproductcode.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(330, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Make"
        '
        'cbomake
        '
        Me.cbomake.Location = New System.Drawing.Point(455, 15)
        Me.cbomake.Name = "cbomake"
        Me.cbomake.Size = New System.Drawing.Size(180, 25)
        Me.cbomake.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(650, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Model"
        '
        'cbomodel
        '
        Me.cbomodel.Location = New System.Drawing.Point(775, 15)
        Me.cbomodel.Name = "cbomodel"
        Me.cbomodel.Size = New System.Drawing.Size(180, 25)
        Me.cbomodel.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Capacity"
        '
        'txtcapacity
        '
        Me.txtcapacity.Location = New System.Drawing.Point(135, 47)
        Me.txtcapacity.Name = "txtcapacity"
        Me.txtcapacity.Size = New System.Drawing.Size(180, 25)
        Me.txtcapacity.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(330, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Category"
        '
        'cboCategory
        '
        Me.cboCategory.Location = New System.Drawing.Point(455, 47)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(180, 25)
        Me.cboCategory.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(650, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "SubCategory"
        '
        'cboSubCategory
        '
        Me.cboSubCategory.Location = New System.Drawing.Point(775, 47)
        Me.cboSubCategory.Name = "cboSubCategory"
        Me.cboSubCategory.Size = New System.Drawing.Size(180, 25)
        Me.cboSubCategory.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Item"
        '
        'cboItem
        '
        Me.cboItem.Location = New System.Drawing.Point(135, 79)
        Me.cboItem.Name = "cboItem"
        Me.cboItem.Size = New System.Drawing.Size(180, 25)
        Me.cboItem.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(330, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Item Code"
        '
        'txtitemcode
        '
        Me.txtitemcode.Location = New System.Drawing.Point(455, 79)
        Me.txtitemcode.Name = "txtitemcode"
        Me.txtitemcode.Size = New System.Drawing.Size(180, 25)
        Me.txtitemcode.TabIndex = 16
        Me.txtitemcode.ReadOnly = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(650, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Qty"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(775, 79)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(180, 25)
        Me.txtQty.TabIndex = 18
        '
        'btnAddItem
        '
        Me.btnAddItem.Location = New System.Drawing.Point(10, 119)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(92, 30)
        Me.btnAddItem.TabIndex = 19
        Me.btnAddItem.Text = "Add Item"
        Me.btnAddItem.UseVisualStyleBackColor = True
        '
        'bntAdd
        '
        Me.bntAdd.Location = New System.Drawing.Point(110, 119)
        Me.bntAdd.Name = "bntAdd"
        Me.bntAdd.Size = New System.Drawing.Size(90, 30)
        Me.bntAdd.TabIndex = 20
        Me.bntAdd.Text = "Save"
        Me.bntAdd.UseVisualStyleBackColor = True
        '
        'bntModify
        '
        Me.bntModify.Location = New System.Drawing.Point(208, 119)
        Me.bntModify.Name = "bntModify"
        Me.bntModify.Size = New System.Drawing.Size(90, 30)
        Me.bntModify.TabIndex = 21
        Me.bntModify.Text = "Modify"
        Me.bntModify.UseVisualStyleBackColor = True
        '
        'bntDelete
        '
        Me.bntDelete.Location = New System.Drawing.Point(306, 119)
        Me.bntDelete.Name = "bntDelete"
        Me.bntDelete.Size = New System.Drawing.Size(90, 30)
        Me.bntDelete.TabIndex = 22
        Me.bntDelete.Text = "Remove"
        Me.bntDelete.UseVisualStyleBackColor = True
        '
        'bntclear
        '
        Me.bntclear.Location = New System.Drawing.Point(404, 119)
        Me.bntclear.Name = "bntclear"
        Me.bntclear.Size = New System.Drawing.Size(90, 30)
        Me.bntclear.TabIndex = 23
        Me.bntclear.Text = "Refresh"
        Me.bntclear.UseVisualStyleBackColor = True
        '
        'dgvItems
        '
        Me.dgvItems.AllowUserToAddRows = False
        Me.dgvItems.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCategory, Me.colSubCategory, Me.colItem, Me.colItemcode, Me.colQty, Me.btnRemove})
        Me.dgvItems.Location = New System.Drawing.Point(10, 159)
        Me.dgvItems.Name = "dgvItems"
        Me.dgvItems.RowHeadersVisible = False
        Me.dgvItems.Size = New System.Drawing.Size(950, 180)
        Me.dgvItems.TabIndex = 24
        Me.dgvItems.ReadOnly = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnselect, Me.colproductcode, Me.colmachinecode, Me.colmake, Me.colmodel, Me.colcapacity})
        Me.dgv.Location = New System.Drawing.Point(10, 349)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(950, 200)
        Me.dgv.TabIndex = 25
        Me.dgv.ReadOnly = True
        '
        'colCategory
        '
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.Width = 150
        '
        'colSubCategory
        '
        Me.colSubCategory.HeaderText = "SubCategory"
        Me.colSubCategory.Name = "colSubCategory"
        Me.colSubCategory.Width = 150
        '
        'colItem
        '
        Me.colItem.HeaderText = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.Width = 220
        '
        'colItemcode
        '
        Me.colItemcode.HeaderText = "Item Code"
        Me.colItemcode.Name = "colItemcode"
        Me.colItemcode.Width = 100
        '
        'colQty
        '
        Me.colQty.HeaderText = "Qty"
        Me.colQty.Name = "colQty"
        Me.colQty.Width = 70
        '
        'btnRemove
        '
        Me.btnRemove.HeaderText = "Remove"
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Width = 70
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseColumnTextForButtonValue = True
        '
        'btnselect
        '
        Me.btnselect.HeaderText = "Select"
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Width = 60
        Me.btnselect.Text = "Select"
        Me.btnselect.UseColumnTextForButtonValue = True
        '
        'colproductcode
        '
        Me.colproductcode.HeaderText = "Product Code"
        Me.colproductcode.Name = "colproductcode"
        Me.colproductcode.Width = 110
        '
        'colmachinecode
        '
        Me.colmachinecode.HeaderText = "Machine Code"
        Me.colmachinecode.Name = "colmachinecode"
        Me.colmachinecode.Width = 110
        '
        'colmake
        '
        Me.colmake.HeaderText = "Make"
        Me.colmake.Name = "colmake"
        Me.colmake.Width = 180
        '
        'colmodel
        '
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.Width = 180
        '
        'colcapacity
        '
        Me.colcapacity.HeaderText = "Capacity"
        Me.colcapacity.Name = "colcapacity"
        Me.colcapacity.Width = 110
        '
        'ManufacturingMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(970, 569)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.dgvItems)
        Me.Controls.Add(Me.bntclear)
        Me.Controls.Add(Me.bntDelete)
        Me.Controls.Add(Me.bntModify)
        Me.Controls.Add(Me.bntAdd)
        Me.Controls.Add(Me.btnAddItem)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtitemcode)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboItem)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboSubCategory)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtcapacity)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbomodel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cbomake)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtproductcode)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ManufacturingMaster"
        Me.Text = "Product Master"
        CType(Me.dgvItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtproductcode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbomake As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbomodel As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtcapacity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboSubCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtitemcode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents bntAdd As System.Windows.Forms.Button
    Friend WithEvents bntModify As System.Windows.Forms.Button
    Friend WithEvents bntDelete As System.Windows.Forms.Button
    Friend WithEvents bntclear As System.Windows.Forms.Button
    Friend WithEvents dgvItems As System.Windows.Forms.DataGridView
    Friend WithEvents colCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItemcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colproductcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmachinecode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmake As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcapacity As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
