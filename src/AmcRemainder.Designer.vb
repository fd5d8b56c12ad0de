<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AmcRemainder
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AmcRemainder))
        Me.btnrefresh = New System.Windows.Forms.DataGridView()
        Me.colselect = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colplace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colphone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMeslno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.datecolFinished = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colwithspare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtp = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnsearch = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Btnprnt = New System.Windows.Forms.Button()
        CType(Me.btnrefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnrefresh
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Silver
        Me.btnrefresh.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.btnrefresh.BackgroundColor = System.Drawing.SystemColors.Control
        Me.btnrefresh.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.btnrefresh.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colselect, Me.colslno, Me.Colname, Me.colplace, Me.colphone, Me.colCompany, Me.colmodel, Me.colMeslno, Me.datecolFinished, Me.colwithspare})
        Me.btnrefresh.Location = New System.Drawing.Point(1, 35)
        Me.btnrefresh.Margin = New System.Windows.Forms.Padding(4)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.ReadOnly = True
        Me.btnrefresh.RowHeadersVisible = False
        Me.btnrefresh.Size = New System.Drawing.Size(939, 500)
        Me.btnrefresh.TabIndex = 0
        '
        'colselect
        '
        Me.colselect.HeaderText = ""
        Me.colselect.Name = "colselect"
        Me.colselect.ReadOnly = True
        Me.colselect.Text = "Select"
        Me.colselect.UseColumnTextForButtonValue = True
        Me.colselect.Width = 60
        '
        'colslno
        '
        Me.colslno.DataPropertyName = "colslno"
        Me.colslno.FillWeight = 0.001548478!
        Me.colslno.HeaderText = "SlNo"
        Me.colslno.Name = "colslno"
        Me.colslno.ReadOnly = True
        Me.colslno.Width = 40
        '
        'Colname
        '
        Me.Colname.FillWeight = 3.689805!
        Me.Colname.HeaderText = "Customer"
        Me.Colname.Name = "Colname"
        Me.Colname.ReadOnly = True
        Me.Colname.Width = 200
        '
        'colplace
        '
        Me.colplace.FillWeight = 20.76599!
        Me.colplace.HeaderText = "Place"
        Me.colplace.Name = "colplace"
        Me.colplace.ReadOnly = True
        Me.colplace.Width = 150
        '
        'colphone
        '
        Me.colphone.FillWeight = 116.8805!
        Me.colphone.HeaderText = "phone"
        Me.colphone.Name = "colphone"
        Me.colphone.ReadOnly = True
        Me.colphone.Width = 130
        '
        'colCompany
        '
        Me.colCompany.FillWeight = 0.02119456!
        Me.colCompany.HeaderText = "Make"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.ReadOnly = True
        Me.colCompany.Width = 150
        '
        'colmodel
        '
        Me.colmodel.FillWeight = 0.1169572!
        Me.colmodel.HeaderText = "Model"
        Me.colmodel.Name = "colmodel"
        Me.colmodel.ReadOnly = True
        Me.colmodel.Width = 150
        '
        'colMeslno
        '
        Me.colMeslno.FillWeight = 0.6559641!
        Me.colMeslno.HeaderText = "MeSlno"
        Me.colMeslno.Name = "colMeslno"
        Me.colMeslno.ReadOnly = True
        Me.colMeslno.Width = 150
        '
        'datecolFinished
        '
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.datecolFinished.DefaultCellStyle = DataGridViewCellStyle5
        Me.datecolFinished.FillWeight = 657.868!
        Me.datecolFinished.HeaderText = "Due Date"
        Me.datecolFinished.Name = "datecolFinished"
        Me.datecolFinished.ReadOnly = True
        Me.datecolFinished.Width = 130
        '
        'colwithspare
        '
        Me.colwithspare.HeaderText = "WithSpare"
        Me.colwithspare.Name = "colwithspare"
        Me.colwithspare.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(1, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 25)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "AMC Remainder"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "colslno"
        Me.DataGridViewTextBoxColumn1.FillWeight = 0.001548478!
        Me.DataGridViewTextBoxColumn1.HeaderText = "SlNo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 73
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 0.02119456!
        Me.DataGridViewTextBoxColumn2.HeaderText = "MeSlno"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 74
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 0.1169572!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 73
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 0.6559641!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 74
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 3.689805!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Customer"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 73
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.FillWeight = 20.76599!
        Me.DataGridViewTextBoxColumn6.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 74
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 116.8805!
        Me.DataGridViewTextBoxColumn7.HeaderText = "phone"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 73
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn8.FillWeight = 657.868!
        Me.DataGridViewTextBoxColumn8.HeaderText = "Mobile"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 74
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Finished Date"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 73
        '
        'dtp
        '
        Me.dtp.Location = New System.Drawing.Point(465, 4)
        Me.dtp.Name = "dtp"
        Me.dtp.Size = New System.Drawing.Size(204, 26)
        Me.dtp.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(410, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 18)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Date  :"
        '
        'btnsearch
        '
        Me.btnsearch.Location = New System.Drawing.Point(690, 5)
        Me.btnsearch.Name = "btnsearch"
        Me.btnsearch.Size = New System.Drawing.Size(75, 23)
        Me.btnsearch.TabIndex = 12
        Me.btnsearch.Text = "Search"
        Me.btnsearch.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(771, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Btnprnt
        '
        Me.Btnprnt.Location = New System.Drawing.Point(852, 5)
        Me.Btnprnt.Name = "Btnprnt"
        Me.Btnprnt.Size = New System.Drawing.Size(75, 23)
        Me.Btnprnt.TabIndex = 14
        Me.Btnprnt.Text = "Print"
        Me.Btnprnt.UseVisualStyleBackColor = True
        '
        'AmcRemainder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(947, 539)
        Me.Controls.Add(Me.Btnprnt)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnsearch)
        Me.Controls.Add(Me.dtp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnrefresh)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "AmcRemainder"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "::: ::: ::: ::: ::: :::"
        CType(Me.btnrefresh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnrefresh As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnsearch As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents colselect As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colphone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMeslno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents datecolFinished As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colwithspare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Btnprnt As System.Windows.Forms.Button
End Class
