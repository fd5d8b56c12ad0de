<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddGST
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
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.lblflag = New System.Windows.Forms.Label
        Me.cmbstate = New System.Windows.Forms.ComboBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtsgst1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtcgst1 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.btnselectall1 = New System.Windows.Forms.Button
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcgst = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colsgst = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnretransfer = New System.Windows.Forms.DataGridViewButtonColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbmake = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnsubmit1 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colcgst1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colsgst1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.coligst1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btntransfer = New System.Windows.Forms.DataGridViewButtonColumn
        Me.txtsgst = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCST = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnselectall = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbcate = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnsubmit = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.Controls.Add(Me.PanelEx2)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(918, 475)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 171
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.Controls.Add(Me.PanelEx3)
        Me.PanelEx2.Controls.Add(Me.txtsgst)
        Me.PanelEx2.Controls.Add(Me.Label2)
        Me.PanelEx2.Controls.Add(Me.txtCST)
        Me.PanelEx2.Controls.Add(Me.Button1)
        Me.PanelEx2.Controls.Add(Me.btnselectall)
        Me.PanelEx2.Controls.Add(Me.GroupBox1)
        Me.PanelEx2.Controls.Add(Me.btnsubmit)
        Me.PanelEx2.Controls.Add(Me.Label3)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(918, 475)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 1
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.Controls.Add(Me.lblflag)
        Me.PanelEx3.Controls.Add(Me.cmbstate)
        Me.PanelEx3.Controls.Add(Me.Label50)
        Me.PanelEx3.Controls.Add(Me.txtsgst1)
        Me.PanelEx3.Controls.Add(Me.Label4)
        Me.PanelEx3.Controls.Add(Me.txtcgst1)
        Me.PanelEx3.Controls.Add(Me.Button2)
        Me.PanelEx3.Controls.Add(Me.btnselectall1)
        Me.PanelEx3.Controls.Add(Me.dgv1)
        Me.PanelEx3.Controls.Add(Me.GroupBox2)
        Me.PanelEx3.Controls.Add(Me.btnsubmit1)
        Me.PanelEx3.Controls.Add(Me.Label6)
        Me.PanelEx3.Controls.Add(Me.dgv)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(918, 475)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 21
        '
        'lblflag
        '
        Me.lblflag.AutoSize = True
        Me.lblflag.BackColor = System.Drawing.Color.Transparent
        Me.lblflag.Location = New System.Drawing.Point(440, 8)
        Me.lblflag.Name = "lblflag"
        Me.lblflag.Size = New System.Drawing.Size(0, 17)
        Me.lblflag.TabIndex = 302
        '
        'cmbstate
        '
        Me.cmbstate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbstate.FormattingEnabled = True
        Me.cmbstate.Location = New System.Drawing.Point(333, 28)
        Me.cmbstate.Name = "cmbstate"
        Me.cmbstate.Size = New System.Drawing.Size(110, 25)
        Me.cmbstate.TabIndex = 301
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(283, 33)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(46, 17)
        Me.Label50.TabIndex = 300
        Me.Label50.Text = "State :"
        '
        'txtsgst1
        '
        Me.txtsgst1.Location = New System.Drawing.Point(751, 28)
        Me.txtsgst1.Name = "txtsgst1"
        Me.txtsgst1.Size = New System.Drawing.Size(108, 25)
        Me.txtsgst1.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(667, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Enter SGST"
        '
        'txtcgst1
        '
        Me.txtcgst1.Location = New System.Drawing.Point(550, 28)
        Me.txtcgst1.Name = "txtcgst1"
        Me.txtcgst1.Size = New System.Drawing.Size(108, 25)
        Me.txtcgst1.TabIndex = 18
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(546, 68)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(141, 25)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "Deselect All"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnselectall1
        '
        Me.btnselectall1.Location = New System.Drawing.Point(167, 68)
        Me.btnselectall1.Name = "btnselectall1"
        Me.btnselectall1.Size = New System.Drawing.Size(141, 25)
        Me.btnselectall1.TabIndex = 16
        Me.btnselectall1.Text = "Select All Item"
        Me.btnselectall1.UseVisualStyleBackColor = True
        '
        'dgv1
        '
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3, Me.colcgst, Me.colsgst, Me.btnretransfer})
        Me.dgv1.Location = New System.Drawing.Point(374, 96)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.RowHeadersVisible = False
        Me.dgv1.Size = New System.Drawing.Size(541, 376)
        Me.dgv1.TabIndex = 15
        '
        'Column2
        '
        Me.Column2.HeaderText = "Code"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 80
        '
        'Column3
        '
        Me.Column3.HeaderText = "Machine"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 200
        '
        'colcgst
        '
        Me.colcgst.HeaderText = "CGST"
        Me.colcgst.Name = "colcgst"
        Me.colcgst.ReadOnly = True
        '
        'colsgst
        '
        Me.colsgst.HeaderText = "SGST"
        Me.colsgst.Name = "colsgst"
        Me.colsgst.ReadOnly = True
        '
        'btnretransfer
        '
        Me.btnretransfer.HeaderText = ""
        Me.btnretransfer.Name = "btnretransfer"
        Me.btnretransfer.Text = "<<"
        Me.btnretransfer.UseColumnTextForButtonValue = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbmake)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(257, 59)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select Item to Assign Tax"
        '
        'cmbmake
        '
        Me.cmbmake.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbmake.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbmake.FormattingEnabled = True
        Me.cmbmake.Location = New System.Drawing.Point(56, 21)
        Me.cmbmake.Name = "cmbmake"
        Me.cmbmake.Size = New System.Drawing.Size(179, 25)
        Me.cmbmake.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Make :"
        '
        'btnsubmit1
        '
        Me.btnsubmit1.Location = New System.Drawing.Point(801, 60)
        Me.btnsubmit1.Name = "btnsubmit1"
        Me.btnsubmit1.Size = New System.Drawing.Size(105, 33)
        Me.btnsubmit1.TabIndex = 13
        Me.btnsubmit1.Text = "Submit"
        Me.btnsubmit1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(465, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 17)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Enter CGST"
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column1, Me.colcgst1, Me.colsgst1, Me.coligst1, Me.btntransfer})
        Me.dgv.Location = New System.Drawing.Point(3, 96)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(365, 376)
        Me.dgv.TabIndex = 10
        '
        'Column4
        '
        Me.Column4.HeaderText = "Code"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 75
        '
        'Column1
        '
        Me.Column1.HeaderText = "Machine"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 205
        '
        'colcgst1
        '
        Me.colcgst1.HeaderText = "CGST"
        Me.colcgst1.Name = "colcgst1"
        '
        'colsgst1
        '
        Me.colsgst1.HeaderText = "SGST"
        Me.colsgst1.Name = "colsgst1"
        '
        'coligst1
        '
        Me.coligst1.HeaderText = "IGST"
        Me.coligst1.Name = "coligst1"
        '
        'btntransfer
        '
        Me.btntransfer.HeaderText = ""
        Me.btntransfer.Name = "btntransfer"
        Me.btntransfer.Text = ">>"
        Me.btntransfer.UseColumnTextForButtonValue = True
        Me.btntransfer.Width = 80
        '
        'txtsgst
        '
        Me.txtsgst.Location = New System.Drawing.Point(579, 25)
        Me.txtsgst.Name = "txtsgst"
        Me.txtsgst.Size = New System.Drawing.Size(108, 25)
        Me.txtsgst.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(495, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 17)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Enter SGST"
        '
        'txtCST
        '
        Me.txtCST.Location = New System.Drawing.Point(378, 25)
        Me.txtCST.Name = "txtCST"
        Me.txtCST.Size = New System.Drawing.Size(108, 25)
        Me.txtCST.TabIndex = 18
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(546, 68)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 25)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Deselect All"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnselectall
        '
        Me.btnselectall.Location = New System.Drawing.Point(167, 68)
        Me.btnselectall.Name = "btnselectall"
        Me.btnselectall.Size = New System.Drawing.Size(141, 25)
        Me.btnselectall.TabIndex = 16
        Me.btnselectall.Text = "Select All Item"
        Me.btnselectall.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbcate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(283, 59)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Item to Assign Tax"
        '
        'cmbcate
        '
        Me.cmbcate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbcate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbcate.FormattingEnabled = True
        Me.cmbcate.Location = New System.Drawing.Point(78, 26)
        Me.cmbcate.Name = "cmbcate"
        Me.cmbcate.Size = New System.Drawing.Size(179, 25)
        Me.cmbcate.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Category"
        '
        'btnsubmit
        '
        Me.btnsubmit.Location = New System.Drawing.Point(801, 60)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(105, 33)
        Me.btnsubmit.TabIndex = 13
        Me.btnsubmit.Text = "Submit"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(293, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Enter CGST"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Item Code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "CGST"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "SGST"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Item Code"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 75
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 205
        '
        'AddGST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(918, 475)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AddGST"
        Me.Text = "Add GST"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnselectall As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbcate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtsgst As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCST As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtsgst1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtcgst1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnselectall1 As System.Windows.Forms.Button
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbmake As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnsubmit1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents cmbstate As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcgst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsgst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnretransfer As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents lblflag As System.Windows.Forms.Label
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colcgst1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colsgst1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents coligst1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btntransfer As System.Windows.Forms.DataGridViewButtonColumn
End Class
